' Collects a request for a new program (department, firm name, address, contact number and free
' notes) and posts it as JSON to the server's user/contact endpoint. Loading applies the shared
' theme and style. The send button checks each field in order, builds the body through JsonEscape
' and, on success, clears the fields and closes. Every close, whichever button caused it, shows
' StartForm again through the Closed handler.
Imports galrelin.helper
Imports MetroFramework
Imports System.Data.OleDb

Public Class frm_contact
    Private originalSize As Size

    Private Sub frm_contact_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = helper.common.Common.Theme
        Me.Style = helper.common.Common.Style

        FormLogo(BackImage)
    End Sub

    Private Sub MetroButton3_Click(sender As Object, e As EventArgs)

    End Sub

    Private Async Sub MetroButton2_Click(sender As Object, e As EventArgs) Handles MetroButton2.Click
        If IsInternetConnected() Then
            ' Fields are checked top to bottom and only the first one shorter than three
            ' characters is reported. Len of an empty or Nothing text gives 0, so a blank field
            ' fails.
            If Len(MetroComboBox1.Text) < 3 Then
                MetroMessageBox.Show(Me, "قسم کو منتخب کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Len(MetroTextBox6.Text) < 3 Then
                MetroMessageBox.Show(Me, "فرم /ادارے  کا نام لکھیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Len(MetroTextBox5.Text) < 3 Then
                MetroMessageBox.Show(Me, "مکمل ایڈریس لکھیں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf Len(MetroTextBox4.Text) < 3 Then
                MetroMessageBox.Show(Me, "رابطہ نمبر کا اندراج کریں", "معلومات درست نہیں", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The description joins all five fields with single spaces. Line breaks are
                ' stripped so each value stays on one line, and the notes get spaces in their
                ' place. The phone value repeats the contact number on its own.
                Dim params = "{""title"":""نئے پروگرام کی درخواست"",""description"":""" + JsonEscape(MetroComboBox1.Text.Trim().Replace(vbCr, "").Replace(vbLf, "")) + " " +
                    JsonEscape(MetroTextBox6.Text.Replace(vbCr, "").Replace(vbLf, "")) + " " +
                    JsonEscape(MetroTextBox5.Text.Replace(vbCr, "").Replace(vbLf, "")) + " " +
                    JsonEscape(MetroTextBox4.Text.Trim().Replace(vbCr, "").Replace(vbLf, "")) + " " +
                    JsonEscape(MetroTextBox3.Text.Trim().Replace(vbCr, " ").Replace(vbLf, " ")) + """" +
                    ",""phone"":""" + JsonEscape(MetroTextBox4.Text.Trim().Replace(vbCr, "").Replace(vbLf, "")) +
                    """}"

                ' Awaiting the post keeps the form responsive while the request runs.
                Dim result = Await New http.BaseClient(current_user_object).Post("user/contact", params)
                ' A request the server did not take keeps the form filled in, as the sign-in does.
                If result Is Nothing OrElse Not result.status Then
                    ' A missing response shows an empty message instead of reading a member of
                    ' Nothing.
                    MetroMessageBox.Show(Me, If(result Is Nothing, "", result.message), "انٹرنیٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
                MetroMessageBox.Show(Me, "آپ کی معلومات کا اندراج ہو گیا ہے۔آپ سے جلدی رابطہ کیا جائے گا ۔ شکریہ", "پروگرام استعمال کریں", MessageBoxButtons.OK, MessageBoxIcon.Information)

                MetroComboBox1.Text = Nothing
                MetroTextBox6.Text = Nothing
                MetroTextBox5.Text = Nothing
                MetroTextBox4.Text = Nothing
                MetroTextBox3.Text = Nothing

                StartForm.Show()
                Me.Close()
            End If
        Else
            MetroMessageBox.Show(Me, "آپ کا انٹرنیٹ نہیں چل رہا", "انٹرنیٹ", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' Writes the response message to the error log whatever the status. An exception, such as one
    ''' from a Nothing result, is logged in its place.
    ''' </summary>
    Sub listener(ByVal result As helper.http.objResponse)
        Try
            If result.status = True Then
                log.log.WriteError(result.message)
            Else
                log.log.WriteError(result.message)
            End If

        Catch ex As Exception
            log.log.WriteError(ex.ToString)
        End Try
    End Sub

    Private Function JsonEscape(ByVal s As String) As String
        ' Backslashes are doubled before quotes are escaped, so the backslash added for a quote is
        ' not doubled. For example, a"b becomes a\"b.
        Return s.Replace("\", "\\").Replace("""", "\""")
    End Function

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Because this runs on every close, both the cancel button and a successful send return to
    ''' StartForm.
    ''' </summary>
    Private Sub frm_contact_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        StartForm.Show()
    End Sub
End Class
