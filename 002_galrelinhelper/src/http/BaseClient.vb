Imports System.Net.Http
Imports System.Net.Http.Headers
Imports galrelin.helper.Objects
Imports galrelin.helper.log
Imports Newtonsoft.Json

Namespace http
Public Class BaseClient : Implements IDisposable
    Private Client As HttpClient
    Private disposedValue As Boolean

    ''' <summary>
    ''' This user's ref_number is sent with each Post. The URL-only constructor keeps this default
    ''' User.
    ''' </summary>
    Dim current_user_object As New User()

    Public Sub New(current_user_object As User)
        Me.current_user_object = current_user_object
        ' Requests go to the application's base URL plus "/api/", so a relative ApiPoint in Post
        ' is resolved under that path.
        init(common.Common.BaseApplicationURL & "/api/")
    End Sub


    Public Sub New(BaseURL As String)
        init(BaseURL)
    End Sub

    Private Sub init(BaseURL As String)
        Client = New HttpClient()
        Client.BaseAddress = New Uri(BaseURL)
        ' The Accept header is set once here, so every request from this client asks for JSON.
        Client.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
    End Sub

    Protected Overridable Sub Dispose(disposing As Boolean)
        ' disposedValue makes every Dispose call after the first do nothing, so the HttpClient is
        ' disposed at most once.
        If Not disposedValue Then
            If disposing Then
                Client.Dispose()
            End If

            disposedValue = True
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code. Put cleanup code in 'Dispose(disposing As Boolean)' method
        Dispose(disposing:=True)
        GC.SuppressFinalize(Me)
    End Sub

    Async Function Post(ApiPoint As String, jsonString As String) As Task(Of objResponse)
        Dim response As String = "{}"
        Dim S_response As New objResponse
        ' jsonString becomes the unquoted value of "data", so it must already be JSON. For
        ' example, "[1]" with ref "R7" gives {"data": [1],"client": {"ref": "R7"}}.
        Dim final_json = "{""data"": " & jsonString & ",""client"": {""ref"": """ & current_user_object.ref_number & """}}"
        Dim content = New StringContent(final_json, System.Text.Encoding.UTF8, "application/json")
        Try
            Using httpResponse = Await Client.PostAsync(ApiPoint, content)
                response = Await httpResponse.Content.ReadAsStringAsync()
            End Using

        Catch ex As HttpRequestException

            ' After a request failure, response stays "{}". That deserializes to an objResponse
            ' whose defaults, status False and title "Error", mark the failure.
            log.log.WriteError(ex.ToString())

        End Try

        final_json = Nothing
        content.Dispose()

        ' If parsing throws, S_response keeps the fresh instance created above, with the same
        ' error defaults.
        Try
            S_response = JsonConvert.DeserializeObject(Of objResponse)(response)
        Catch ex As Newtonsoft.Json.JsonReaderException

            log.log.WriteError(ex.ToString())
            log.log.WriteError(response)
        Catch ex As JsonSerializationException
            log.log.WriteError(ex.ToString())
        End Try


        ' Post disposes this client when it finishes, so each BaseClient instance serves a single
        ' Post call.
        Me.Dispose()

        Return S_response
    End Function

End Class
End Namespace
