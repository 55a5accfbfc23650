''' <summary>
''' Entry point that either relaunches the executable or shows the Config dialog, and runs StartForm
''' only when that dialog returns Yes.
''' </summary>
Public Class Program
    Public Shared Version As String = "20210312_1"

    Shared Sub Main(args As String())
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(True)
        ' A restart argument starts the executable again without arguments, and this process
        ' exits.
        If Environment.GetCommandLineArgs.Contains("restart") Then
            Dim proc As New Process
            proc.StartInfo.FileName = Application.ExecutablePath
            proc.Start()
            Return
        End If
        Using Einstellungen As New Config
            Select Case Einstellungen.ShowDialog()
                Case DialogResult.Yes
                    Application.Run(New StartForm)
            End Select
        End Using
    End Sub
End Class
