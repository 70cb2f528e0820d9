' Shows a firm's payment records in a grid, in one of two modes picked by fee_wait when the form
' loads. In wait mode the window's close box and close button are hidden while Timer1 counts delay
' down in Label1 beside a spinner, and only then does the close button appear. Otherwise the form
' can be closed at once. Closing by any route sets the dialog result to OK.
Imports System.ComponentModel
Imports MetroFramework.Controls
Imports galrelin.helper.common

Public Class frm_FeeMessage

    ''' <summary>
    ''' Number of Timer1 ticks left in wait mode, shown in Label1.
    ''' </summary>
    Private delay As Integer = 20
    ''' <summary>
    ''' Must be set before the form is shown, because Load reads it only once to choose the mode.
    ''' </summary>
    Public fee_wait As Boolean = False

    Private Sub frm_FeeMessage_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = Common.StyleManager()
        Me.Theme = Common.Theme


        Label3.ForeColor = Common.ThemeBackColor
        Label4.ForeColor = Common.ThemeBackColor
        Label5.ForeColor = Common.ThemeBackColor
        Button1.ForeColor = Common.ThemeBackColor


        ' Without the control box and with Button1 hidden, the user has no way to close the form
        ' until the countdown ends.
        If fee_wait Then
            Me.ControlBox = False


            Timer1.Enabled = True
            Button1.Visible = False
            Dim green_color As Color = Color.FromArgb(142, 188, 0)
            Button1.ForeColor = green_color
            Label1.ForeColor = green_color
            MetroProgressSpinner1.StyleManager = Me.StyleManager
            MetroProgressSpinner1.Visible = True
            Label1.Text = delay
            Label1.Visible = True
            Label4.Visible = True
            Label2.Text = "سالانہ فیس کی ادائیگی موجود نہیں۔ادا کردہ رقوم کی تفصیل درجہ ذیل ہے"
        Else
            Timer1.Enabled = False
            Me.ControlBox = True

            Button1.Visible = False
            MetroProgressSpinner1.Visible = False
            Label1.Visible = False
            Label4.Visible = False
            Label2.Text = "آپ کی ادا کردہ رقوم کی تفصیل درجہ ذیل ہے"
        End If


        ' The grid is bound only when there are payments, otherwise it is hidden; the layout below
        ' indexes columns 0 to 4, so the bound records must give at least five columns.
        If selected_firm.payments.Length > 0 Then

            MetroGrid1.DataSource = selected_firm.payments

            With MetroGrid1
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False
                .ColumnHeadersVisible = False
                .RowHeadersVisible = False

                .Columns(0).Width = 65
                .Columns(1).Width = 120
                .Columns(2).Width = 65
                .Columns(3).Width = 65
                .Columns(4).Width = 65

                .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft


                .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12)

                .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                .StyleManager = Common.StyleManager()
            End With
        Else
            MetroGrid1.Visible = False
        End If


    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' With delay 20, the label shows 19 down to 1 over 19 ticks, and the 20th tick reveals the
        ' close button and stops the timer.
        If Not delay > 1 Then
            Label1.Visible = False
            MetroProgressSpinner1.Visible = False
            Button1.Visible = True
            Button1.Text = "فارم کلوز"
            Timer1.Enabled = False

        Else
            delay -= 1
            Label1.Text = delay


        End If
    End Sub


    ''' <summary>
    ''' The caller of ShowDialog therefore gets OK however the form was closed.
    ''' </summary>
    Private Sub frm_FeeMessage_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' In non-wait mode this button stays hidden, so this only runs after the countdown.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()

    End Sub
End Class
