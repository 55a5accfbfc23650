' Converts between JSON text and objects using Json.NET.
Imports Newtonsoft.Json

Public Class JsonHelfer
    Public Shared Function ZuObjekt(Of T)(JsonString As String) As T
        ' Blank or whitespace input yields a new default-constructed T instead of calling
        ' Json.NET.
        If String.IsNullOrWhiteSpace(JsonString) Then Return Activator.CreateInstance(Of T)()
        Return JsonConvert.DeserializeObject(Of T)(JsonString)
    End Function

    Public Shared Function ZuString(Objekt As Object) As String
        If Objekt Is Nothing Then Return Nothing
        Return JsonConvert.SerializeObject(Objekt)
    End Function
End Class
