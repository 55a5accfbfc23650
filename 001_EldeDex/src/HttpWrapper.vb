' Sends JSON requests to the server whose base address comes from the ServerUrl setting and hands
' the raw responses back to callers. Request bodies are built with ErstelleContent and then passed
' to PostAsync or UpdateAsync, while GetAsync sends none. Authenticated calls read the token held
' in Singleton.Instance, which SetzeToken stores, so it has to be set before they run. A transport
' failure comes back as a 503 response instead of an exception.
Imports System.Net.Http
Imports System.Text
Imports OnlineTischreservierunglib

Public Class HttpWrapper
    ''' <summary>
    ''' There is one client per wrapper, and its default headers are shared by every call made
    ''' through it, so an Authorization header set by one call is still there for later calls.
    ''' </summary>
    Private _HttpClient As New HttpClient
    Sub New()
        _HttpClient.BaseAddress = New Uri(My.Settings.ServerUrl)
    End Sub
    Public Function ErstelleContent(Body As Object) As HttpContent
        Return New StringContent(
            JsonHelfer.ZuString(Body),
            Encoding.UTF8, "application/json")
    End Function
    Public Sub SetzeToken(Token As String)
        Singleton.Instance.Token = Token
    End Sub
    Public Async Function AuthentifiziereAsync(Body As HttpContent) As Task(Of HttpResponseMessage)
        Try
            ' Posts to the relative auth route with whatever default headers are already on the
            ' client, and an unreachable server yields the 503 from NichtErreichbar.
            Return Await _HttpClient.PostAsync("auth", Body)
        Catch ex As HttpRequestException
            Return NichtErreichbar()
        End Try
    End Function
    Public Async Function PostAsync(Route As String, Body As HttpContent, BenötigtAuthentifizierung As Boolean) As Task(Of HttpResponseMessage)
        ' A null or blank route returns 400 locally without any network call.
        If String.IsNullOrWhiteSpace(Route) Then
            Return New HttpResponseMessage(Net.HttpStatusCode.BadRequest)
        End If
        If BenötigtAuthentifizierung Then
            ' Clearing first ensures that only the current token is sent.
            _HttpClient.DefaultRequestHeaders.Clear()
            _HttpClient.DefaultRequestHeaders.Add("Authorization", $"Bearer {Singleton.Instance.Token}")
        End If
        Try
            ' Only HttpRequestException is turned into the 503 response, and other exceptions such
            ' as cancellation reach the caller.
            Return Await _HttpClient.PostAsync(Route, Body).ConfigureAwait(True)
        Catch ex As HttpRequestException
            Return NichtErreichbar()
        End Try
    End Function
    Public Async Function GetAsync(Route As String, BenötigtAuthentifizierung As Boolean) As Task(Of HttpResponseMessage)
        If String.IsNullOrWhiteSpace(Route) Then
            Return New HttpResponseMessage(Net.HttpStatusCode.BadRequest)
        End If
        If BenötigtAuthentifizierung Then
            _HttpClient.DefaultRequestHeaders.Clear()
            _HttpClient.DefaultRequestHeaders.Add("Authorization", $"Bearer {Singleton.Instance.Token}")
        End If
        Try
            Return Await _HttpClient.GetAsync(Route)
        Catch ex As HttpRequestException
            Return NichtErreichbar()
        End Try
    End Function
    Public Async Function UpdateAsync(Route As String, Body As HttpContent, BenötigtAuthentifizierung As Boolean) As Task(Of HttpResponseMessage)
        If String.IsNullOrWhiteSpace(Route) Then
            Return New HttpResponseMessage(Net.HttpStatusCode.BadRequest)
        End If
        If BenötigtAuthentifizierung Then
            _HttpClient.DefaultRequestHeaders.Clear()
            _HttpClient.DefaultRequestHeaders.Add("Authorization", $"Bearer {Singleton.Instance.Token}")
        End If
        Try
            ' Updates go out as PUT requests.
            Return Await _HttpClient.PutAsync(Route, Body).ConfigureAwait(True)
        Catch ex As HttpRequestException
            Return NichtErreichbar()
        End Try
    End Function
    ''' <summary>
    ''' A server that can't be reached answers as unavailable, with the text that the callers show.
    ''' </summary>
    Private Shared Function NichtErreichbar() As HttpResponseMessage
        Return New HttpResponseMessage(Net.HttpStatusCode.ServiceUnavailable) With {.Content = New StringContent("Der Server ist nicht erreichbar.")}
    End Function
End Class
