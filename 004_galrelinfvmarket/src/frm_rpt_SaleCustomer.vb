' Builds a sales report for one customer over a date range. Load applies the shared theme, sets
' the range to the last thirty days, moves the form caption into MetroLabel1 and sets up the
' account picker. Button1 checks that a customer is picked, then hands LongRunningTask to
' Common.ShowWaitDialog as a DoWork handler. That task queries QrySaleDetails for the customer and
' range and passes the rows and parameters to the report viewer.
Imports galrelin.helper.common
Public Class frm_rpt_SaleCustomer
    Private _form As MetroFramework.Forms.MetroForm
    Public Property MyParent() As MetroFramework.Forms.MetroForm
        Get
            Return _form
        End Get
        Set(ByVal value As MetroFramework.Forms.MetroForm)
            _form = value
        End Set
    End Property

    Private Sub frm_rpt_SaleCustomer_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = Common.StyleManager
        Theme = Common.Theme
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = Common.ThemeBackColor
        dtp2.CalendarTitleBackColor = Common.ThemeBackColor
        dtp1.Value = Today.AddDays(-30)
        dtp2.Value = Today
        ' The caption must be copied before it is cleared, because MetroLabel1 later supplies both
        ' the report name and the rTitle parameter.
        MetroLabel1.Text = Me.Text
        Me.Text = Nothing

        CtlAccountPicker1.Enabled = True
        CtlAccountPicker1.MyParent = Me
        CtlAccountPicker1.ListType = "Cash Receivable PayableReceivable"
        CtlAccountPicker1.Enabled = True
        CtlAccountPicker1.Focus()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Val returns 0 for an empty or non-numeric id, so an unpicked customer fails here and no
        ' query runs.
        If Val(CtlAccountPicker1.id) <= 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "خرید کندہ کی معلومات درست نہیں۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, True)
            Exit Sub
        End If

        Dim bwLoadRP As System.ComponentModel.DoWorkEventHandler
        bwLoadRP = New System.ComponentModel.DoWorkEventHandler(AddressOf LongRunningTask)
        Common.ShowWaitDialog(Me, bwLoadRP)
    End Sub
    Private Sub LongRunningTask(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        ' Invoke runs the body on the form's UI thread, where the pickers and label can be read.
        Invoke(Sub()
                   Dim whr As String = Nothing
                   Dim _commName As String = Common.DefaultRefValue("SalecommText", "")

                   ' CLng(Val(...)) puts only a whole number into the filter, so an id of "12"
                   ' gives CustomerID=12.
                   whr += " CustomerID=" & CLng(Val(CtlAccountPicker1.id))
                   ' .Date drops the time and yyyy-MM-dd fixes the year-month-day order, so both
                   ' bounds compare by day and include the first and last days.
                   whr += " AND eDate>='" & dtp1.Value.Date.ToString("yyyy-MM-dd") & "'"
                   whr += " AND eDate<='" & dtp2.Value.Date.ToString("yyyy-MM-dd") & "'"

                   Dim sql As String = "SELECT * FROM QrySaleDetails WHERE " & whr
                   Dim dt As DataTable = _db.SQLtoDataTables(sql, "fvCustomerSale")

                   Dim _report As helper.Viewer.Report = New helper.Viewer.Report("fvMarket", MetroLabel1.Text, "sale_customer")
                   _report.selected_firm = _db.selected_firm

                   _report.Parameters(dt, Nothing)
                   _report.SetParameterValue("tdate", dtp1.Value)
                   _report.SetParameterValue("fdate", dtp2.Value)
                   _report.SetParameterValue("rTitle", MetroLabel1.Text)
                   _report.SetParameterValue("commName", _commName)
                   _report.ShowView(False, False)


               End Sub)
    End Sub

End Class
