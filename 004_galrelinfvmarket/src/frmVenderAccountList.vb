' The sellers' accounts with their credit (jama) or debit (banam) balances.
''' <summary>
''' Lists the seller accounts (Payable and PayableReceivable) from QryAccounts. cBalance is
''' Debit - Credit, so a positive balance is jama (owed to the seller) and a negative one banam.
''' </summary>
Public Class frmVenderAccountList
    Dim FormOpening As Boolean = False

    Private Sub frmVenderAccountList_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.StyleManager = helper.common.Common.StyleManager()
        Me.Theme = helper.common.Common.Theme
        Button3.ForeColor = helper.common.Common.ThemeBackColor
        Button5.ForeColor = helper.common.Common.ThemeBackColor
        MetroRadioButton1.StyleManager = helper.common.Common.StyleManager()
        MetroRadioButton2.StyleManager = helper.common.Common.StyleManager()
        MetroRadioButton3.StyleManager = helper.common.Common.StyleManager()

        Dim fts As String = helper.common.Common.AccountListTypeFilter("Payable PayableReceivable")
        Dim v As DataView = _db.SQLtoDataView("SELECT ID, AcTitle, City, Address, MobileNo, cBalance FROM QryAccounts WHERE " & fts & " ORDER BY AcTitle", Nothing)
        MetroGrid1.DataSource = v
        With MetroGrid1
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .Columns(0).HeaderCell.Value = "کوڈ"
            .Columns(1).HeaderCell.Value = "نام کھاتہ"
            .Columns(2).HeaderCell.Value = "شہر"
            .Columns(3).HeaderCell.Value = "پتہ"
            .Columns(4).HeaderCell.Value = "موبائل"
            .Columns(5).HeaderCell.Value = "بیلنس"
            .Columns(0).Width = 60
            .Columns(1).Width = 200
            .Columns(2).Width = 110
            .Columns(3).Width = 180
            .Columns(4).Width = 120
            ' Positive balances show as jama, negative ones as banam without the minus sign.
            .Columns(5).DefaultCellStyle.Format = "جمع۔ #,0;بنام۔ #,0"
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 12, FontStyle.Regular)
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(5).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = helper.common.Common.StyleManager()
        End With
        FormOpening = True
        ApplyFilter()
    End Sub

    ''' <summary>
    ''' The radio buttons pick all, jama or banam balances; the search box keeps names containing
    ''' its text. Label6 shows the count and the jama and banam totals of the rows left.
    ''' </summary>
    Private Sub ApplyFilter()
        If Not FormOpening Then Exit Sub
        Dim v As DataView = MetroGrid1.DataSource
        Dim conditions As New List(Of String)
        If MetroRadioButton2.Checked Then conditions.Add("cBalance > 0")
        If MetroRadioButton3.Checked Then conditions.Add("cBalance < 0")
        If Len(Trim(TextBox1.Text)) > 0 Then
            Dim txt As String = System.Text.RegularExpressions.Regex.Replace(Trim(TextBox1.Text), "[\[\]*%]", "[$0]").Replace("'", "''")
            conditions.Add("AcTitle LIKE '%" & txt & "%'")
        End If
        v.RowFilter = String.Join(" AND ", conditions)

        Dim jama As Double = 0
        Dim banam As Double = 0
        For Each r As DataRowView In v
            Dim b As Double = Val(r("cBalance").ToString())
            If b > 0 Then jama += b Else banam -= b
        Next
        Label6.Text = "ریکارڈ" & v.Count & "   جمع " & FormatNumber(jama, 0) & "   بنام " & FormatNumber(banam, 0)
    End Sub

    Private Sub MetroRadioButton_CheckedChanged(sender As Object, e As EventArgs) Handles MetroRadioButton1.CheckedChanged, MetroRadioButton2.CheckedChanged, MetroRadioButton3.CheckedChanged
        ' CheckedChanged also fires for the button being cleared; only the checked one reloads.
        If CType(sender, RadioButton).Checked Then ApplyFilter()
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ApplyFilter()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        If New helper.common.Permission(Me.Tag).ReportPrint() = False Then Exit Sub
        ' Printing is skipped when no row is left after the filter.
        If MetroGrid1.RowCount > 0 Then
            helper.common.Common.ShowWaitDialog(Me, AddressOf LongRunningTask)
        End If
    End Sub

    Private Sub LongRunningTask(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        ' The filtered view on screen is what is printed.
        Invoke(Sub()
                   Dim caption As String = IIf(MetroRadioButton2.Checked, MetroRadioButton2.Text, IIf(MetroRadioButton3.Checked, MetroRadioButton3.Text, MetroRadioButton1.Text))
                   Dim rp As New helper.Viewer.Report("fvMarket", Me.Text, "vender_account_list")
                   rp.selected_firm = _db.selected_firm
                   rp.Parameters(CType(MetroGrid1.DataSource, DataView), Nothing)
                   rp.SetParameterValue("rTitle", Me.Text & " - " & caption)
                   rp.ShowView(False, False)
               End Sub)
    End Sub
End Class
