Namespace dbcontroller
Public Module MyModule

    ''' <summary>
    ''' Fields declared with Dim inside a Structure are Public, so callers can read and set every
    ''' member of this record.
    ''' </summary>
    Public Structure DataBaseInfo
        Dim id As String
        Dim name As String
        Dim ref As String
        Dim db_host As String
        Dim db_user As String
        Dim db_pass As String
        Dim type As String
        Dim owner As String
        Dim status As String
    End Structure
    ''' <summary>
    ''' A nonzero fontSize from the caller is used unchanged. Only 0, the default, lets ObjType
    ''' choose the size.
    ''' </summary>
    Public Function UrduTextFontSize(ObjType As String, Optional fontSize As Integer = 0) As System.Drawing.Font


        If fontSize = 0 Then
            ' Every label and heading type maps to 12, and the button types map to 14, 16 and 18.
            ' An unlisted ObjType leaves fontSize at 0, which goes to the Font as-is.
            Select Case ObjType
                Case "lbl"
                    fontSize = 12
                Case "lbl-small"
                    fontSize = 12
                Case "lbl-large"
                    fontSize = 12
                Case "btn"
                    fontSize = 16
                Case "btn-small"
                    fontSize = 14
                Case "btn-large"
                    fontSize = 18
                Case "h1"
                    fontSize = 12
                Case "h2"
                    fontSize = 12
                Case "h3"
                    fontSize = 12


            End Select

        End If




        Dim UrduFont As New Drawing.Font("Jameel Noori Nastaleeq", fontSize, FontStyle.Regular)
        Return UrduFont

    End Function

End Module
End Namespace
