' frmDailyCashFlow: the day's cash in and out, read from the ledger rows of the cash account.
Public Class frmDailyCashFlow
    ''' <summary>
    ''' The cash account; receipts and payments fall back to it when no other is set.
    ''' </summary>
    Private Const CashAccount As Integer = 10001

    Private Sub frmDailyCashFlow_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Button1.ForeColor = helper.common.Common.ThemeBackColor
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        dtp1.CalendarTitleBackColor = helper.common.Common.ThemeBackColor
        dtp1.Value = Today
        dtp1.Checked = True
        gridDataShow()
    End Sub

    ''' <summary>
    ''' Runs a SELECT command built with parameters; an error is logged and gives an empty view, as
    ''' dbConnectionController.SQLtoDataView does.
    ''' </summary>
    Private Function CommandDataView(ByVal cmd As SqlClient.SqlCommand) As DataView
        Dim dt As New DataTable
        Try
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As SqlClient.SqlException
            helper.log.WriteError(cmd.CommandText)
            helper.log.WriteError(ex.ToString())
        End Try
        Return New DataView(dt)
    End Function

    ''' <summary>
    ''' Cash in is the debit (jama) of the cash account, cash out its credit. The cash in hand at
    ''' the end of the day is the balance before the day plus the day's in less its out.
    ''' </summary>
    Private Sub gridDataShow()
        Dim eDate As String = dtp1.Value.Date.ToString("yyyy-MM-dd")
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT c.ID, c.Type, c.DocNo, c.PayDesc, COALESCE(c.Debit,0) AS Debit, COALESCE(c.Credit,0) AS Credit FROM tblTransactionAC c WHERE c.AccID=@1 AND c.eDate=@2 AND COALESCE(c.IsDeleted,0)=0 ORDER BY c.ID")
        cmd.Parameters.AddWithValue("@1", CashAccount)
        cmd.Parameters.AddWithValue("@2", eDate)
        Dim dv As DataView = CommandDataView(cmd)

        Dim cmdPrev As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT COALESCE(SUM(Debit),0)-COALESCE(SUM(Credit),0) AS cBalance FROM tblTransactionAC WHERE AccID=@1 AND eDate<@2 AND COALESCE(IsDeleted,0)=0")
        cmdPrev.Parameters.AddWithValue("@1", CashAccount)
        cmdPrev.Parameters.AddWithValue("@2", eDate)
        Dim dvPrev As DataView = CommandDataView(cmdPrev)
        Dim opening As Double = 0
        If dvPrev.Count > 0 Then
            opening = Val(dvPrev(0)("cBalance").ToString)
        End If

        With MetroGrid1
            .DataSource = dv
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .Columns(0).HeaderText = "نمبر"
            .Columns(1).HeaderText = "قسم"
            .Columns(2).HeaderText = "حوالہ"
            .Columns(3).HeaderText = "تفصیل"
            .Columns(4).HeaderText = "آمد"
            .Columns(5).HeaderText = "خرچ"
            .Columns(0).Width = 80
            .Columns(1).Width = 100
            .Columns(2).Width = 80
            .Columns(4).Width = 120
            .Columns(5).Width = 120
            .Columns(4).DefaultCellStyle.Format = "N0"
            .Columns(5).DefaultCellStyle.Format = "N0"
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(3).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager()
        End With

        Dim cDebit As Double = Val(dv.Table.Compute("Sum(Debit)", "").ToString)
        Dim cCredit As Double = Val(dv.Table.Compute("Sum(Credit)", "").ToString)
        txtOpening.Text = FormatNumber(opening, 0)
        txtTotalDebit.Text = FormatNumber(cDebit, 0)
        txtTotalCredit.Text = FormatNumber(cCredit, 0)
        txtTotal.Text = FormatNumber(opening + cDebit - cCredit, 0)
    End Sub

    Private Sub dtp1_ValueChanged(sender As Object, e As EventArgs) Handles dtp1.ValueChanged
        If dtp1.Checked Then
            gridDataShow()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not dtp1.Checked Then
            MetroFramework.MetroMessageBox.Show(Me, "تاریخ کا انتخاب کریں", "تاریخ", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
            Exit Sub
        End If
        gridDataShow()
        If MetroGrid1.RowCount = 0 Then
            MetroFramework.MetroMessageBox.Show(Me, "ریکارڈ موجود نہیں۔ دوبارہ کوشش کریں", "روزانہ کیش فلو", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, True)
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
