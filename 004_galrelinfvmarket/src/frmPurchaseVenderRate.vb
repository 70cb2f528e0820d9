' Shows an editable grid of accounts with two rate columns and two charge columns, and writes
' every edit straight back to tblAccounts. Setting AccountId before the form loads limits the grid
' to that one account. Load fills the shared DataView dv, which the search box then filters. The
' BeforeRowColChange flag turns on column steering only after the grid is set up.
Imports galrelin.helper
Imports MetroFramework
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic

Public Class frmPurchaseVenderRate
    Dim dv As New DataView
    Dim BeforeRowColChange As Boolean = False
    ''' <summary>
    ''' Holds the raw account id from AccountId. Load reads it through Val, so Nothing, empty or
    ''' non-numeric text all count as 0 and fall back to the range filter.
    ''' </summary>
    Private ref As String = Nothing


    Private Sub frmPurchaseVenderRate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = common.StyleManager
        ' AccountId must be set before Load runs. For example, AccountId = "20500" gives the
        ' filter ID=20500; with no id the grid lists IDs 10001–10099, 20000–29999 and 50000–69999.
        Dim pref As String = IIf(Val(ref) > 0, "ID=" & Val(ref), "((ID BETWEEN 10001 AND 10099) OR (ID BETWEEN 20000 AND 29999) OR (ID BETWEEN 50000 AND 69999))")
        C1FlexGridClassic1.Visible = False
        ' The column order here fixes the grid indexes used below: 0 ID, 1 joined
        ' title/address/city, 2 cRate, 3 rcRate, 4 l_charges, 5 m_charges.
        dv = _db.SQLtoDataView("SELECT ID, CONCAT(AcTitle,' ',Address,' ',City ) as  AcTitle,cRate,rcRate, l_charges, m_charges FROM tblAccounts " & _
                               " WHERE " & pref & " ORDER BY ID")

        ' With no matching rows the grid stays hidden and BeforeRowColChange stays False.
        If dv.Count > 0 Then
            C1FlexGridClassic1.DataSource = dv
            Dim bill_Expence_1_Caption As String = common.DefaultRefValue("Bill_Expence_1_Caption")
            Dim bill_Expence_2_Caption As String = common.DefaultRefValue("Bill_Expence_2_Caption")

            With C1FlexGridClassic1
                .Visible = True
                .FixedRows = 1
                .FixedCols = 0
                .ColWidth(0) = 60
                .ColWidth(1) = 280
                .ColWidth(2) = 60
                .ColWidth(3) = 60
                .ColWidth(4) = 60
                .ColWidth(5) = 60
                .TextMatrix(0, 0) = "کوڈ"
                .TextMatrix(0, 1) = "فہرست"
                .TextMatrix(0, 2) = "کمیشن"
                .TextMatrix(0, 3) = "واپسی"
                .TextMatrix(0, 4) = bill_Expence_1_Caption
                .TextMatrix(0, 5) = bill_Expence_2_Caption

                .FixedAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(2) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(4) = AlignmentSettings.flexAlignCenterCenter
                .FixedAlignment(5) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(0) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(1) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(2) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(3) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(4) = AlignmentSettings.flexAlignCenterCenter
                .ColAlignment(5) = AlignmentSettings.flexAlignCenterCenter

                .ColFormat(2) = "N2"
                .ColFormat(3) = "N2"
                .ColFormat(4) = "N2"
                .ColFormat(5) = "N2"

                .Col = 2
                .Editable = EditableSettings.flexEDKbdMouse
                .BackColorSel = common.ThemeBackColor
            End With
            ' Set last so that AfterRowColChange ignores cursor moves made while the grid is bound
            ' and configured.
            BeforeRowColChange = True
        End If
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox1.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            Try
                ' Filters on the joined title, so an address or city word also matches. Quotes are
                ' doubled to keep the expression valid, e.g. Ali's becomes '%Ali''s%', and empty
                ' text matches every row.
                dv.RowFilter = "AcTitle like '%" & TextBox1.Text.Trim.Replace("'", "''") & "%'"
            Catch ex As Exception
                log.WriteError(ex.ToString)
            End Try
        End If
        If Asc(e.KeyChar) = Keys.Escape Then
            Me.Visible = False
            C1FlexGridClassic1.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Down Then
            C1FlexGridClassic1.Focus()
        End If
    End Sub

    Private Sub C1FlexGridClassic1_AfterEdit(sender As Object, e As RowColEventArgs) Handles C1FlexGridClassic1.AfterEdit
        If e.Col = 2 Or e.Col = 3 Or e.Col = 4 Or e.Col = 5 Then
            ' An edit in any of columns 2–5 saves all four values of the row, keyed by the ID in
            ' column 0. Val turns non-numeric cell text into 0, so clearing a cell stores 0.
            Dim sql As String = "UPDATE tblaccounts SET cRate=@1, rcRate=@2, l_charges=@3, m_charges=@4  where id=" & Val(C1FlexGridClassic1.TextMatrix(e.Row, 0))
            Dim cmd As SqlCommand = _db.getConnectionCommand(sql)
            cmd.Parameters.AddWithValue("@1", Val(C1FlexGridClassic1.TextMatrix(e.Row, 2)))
            cmd.Parameters.AddWithValue("@2", Val(C1FlexGridClassic1.TextMatrix(e.Row, 3)))
            cmd.Parameters.AddWithValue("@3", Val(C1FlexGridClassic1.TextMatrix(e.Row, 4)))
            cmd.Parameters.AddWithValue("@4", Val(C1FlexGridClassic1.TextMatrix(e.Row, 5)))

            If _db.ExecuteConnectionCommand(cmd) Then

            End If
        End If
    End Sub

    Private Sub C1FlexGridClassic1_AfterRowColChange(sender As Object, e As RangeEventArgs) Handles C1FlexGridClassic1.AfterRowColChange
        If BeforeRowColChange Then
            Try
                ' Keeps the cursor off the ID and title columns by moving it to column 2.
                If C1FlexGridClassic1.Col < 2 Then
                    C1FlexGridClassic1.Col = 2
                End If
            Catch ex As Exception
                log.WriteError(ex.ToString)
            End Try
        End If
    End Sub


    Private Sub frmPurchaseVenderRate_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        ' The form reports OK to a caller that showed it as a dialog, whichever way it was closed.
        Me.DialogResult = DialogResult.OK
    End Sub

    Public Property AccountId() As String
        Get
            Return ref
        End Get
        Set(ByVal value As String)
            ref = value
        End Set
    End Property
End Class
