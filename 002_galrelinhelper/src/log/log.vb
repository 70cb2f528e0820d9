' Appends timestamped lines to Access.log or Error.log under the database path, echoing each
' message to debug output first. Errors go to Error.log; information, warning and success entries
' go to Access.log.
Imports System.IO
Imports galrelin.helper.common

Namespace log
Public Module log
    Public Sub WriteInformation(text As String)
        LogEntry("Information", text, "Access")
    End Sub
    Public Sub WriteWarning(text As String)
        LogEntry("Warning", text, "Access")
    End Sub
    Public Sub WriteError(text As String)
        LogEntry("Error", text, "Error")
    End Sub
    Public Sub WriteSuccess(text As String)
        LogEntry("Success", text, "Access")
    End Sub
    ''' <summary>
    ''' Deletes both log files, skipping any that are absent.
    ''' </summary>
    Public Sub Clear()
        Dim path As String = common.Common.database_path & "\" & String.Format("{0}.log", "Access")
        Dim path_err As String = common.Common.database_path & "\" & String.Format("{0}.log", "Error")
        If (System.IO.File.Exists(path)) Then
            System.IO.File.Delete(path)
        End If
        If (System.IO.File.Exists(path_err)) Then
            System.IO.File.Delete(path_err)
        End If
    End Sub

    ''' <summary>
    ''' Opens the file in append mode, creating it if absent. Each call writes one entry and closes
    ''' the file.
    ''' </summary>
    Private Sub LogEntry(ByVal slug As String, ByVal text As String, filename As String)
        Debug.WriteLine(text)
        Dim path As String = common.Common.database_path & "\" & String.Format("{0}.log", filename)
        Dim fileExists = File.Exists(path)
        Using writer As New StreamWriter(path, True)
            If fileExists = False Then
                ' create a log header when there's not yet a file
                writer.WriteLine("No direct script access allowed")
            End If
            ' An entry is a dd-MM-yyyy H:mm:ss timestamp, the level in upper case, then the text
            ' with a trailing space.
            Dim logEntry As String = String.Format("{0:d} {1} {2} ", DateTime.Now.ToString("dd-MM-yyyy H:mm:ss"), slug.ToUpper(), text)
            writer.WriteLine(logEntry)
        End Using
    End Sub

End Module
End Namespace
