' Base class that gives derived models change notification through one shared PropertyChanged
' event.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices

Namespace Models
    Public MustInherit Class ModelBase
        Implements INotifyPropertyChanged


        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        ''' <summary>
        ''' When the name is omitted, the compiler fills in the calling member's name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(<CallerMemberName> Optional ByVal PropertyName As String = "")
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(PropertyName))

        End Sub

    End Class


End Namespace
