''' <summary>
''' Shows the product rows from tblproducts in a grid and sends new, edit and delete actions through
''' one shared dialog, frmItemCreate. The load handler themes the buttons and fills the grid through
''' sDataLoad. Each action handler first checks a Permission built from the form's Tag, then opens
''' the dialog in a mode string. The edit and delete handlers pass the ID from the selected row. The
''' grid is reloaded only when the dialog returns OK. Double-clicking a cell reuses the edit path.
''' </summary>
Public Class frmItem
    Private btnStatus As String

    Private Sub sDataLoad(order_by As String)
        If order_by = Nothing Then
        End If

        Dim sSQL As String
        ' The query returns fourteen columns in a fixed order. CASE turns CommType and the two
        ' amount-type codes into display text, and CONCAT adds a suffix when ScommType is 1.
        ' order_by is appended right after the table name, so an empty string, which every caller
        ' here passes, leaves the rows unsorted.
        sSQL =
            "SELECT ID,pTitle,Packing,pGroup,CONCAT(CASE WHEN CommType=1 THEN N'رقم' WHEN CommType=2 THEN N'فیصد' END,CASE WHEN ScommType=1 THEN N'+فیصد' ELSE N'' END) as CommType,ScommNet,ScommCr,CASE WHEN PAmountType=1 THEN  N'کل رقم' WHEN PAmountType=2 THEN  N'فی تعداد' WHEN PAmountType=3 THEN  N'فی من' END as PAmountType,CASE WHEN SAmountType=1 THEN  N'کل رقم' WHEN SAmountType=2 THEN  N'فی تعداد' WHEN SAmountType=3 THEN  N'فی من' END as SAmountType,Dexp,ScommType,ScommNet,ScommCr,smarketfee FROM tblproducts " & order_by

        Dim dtv As DataView = common.Common._db.SQLtoDataView(sSQL, Nothing)
        With MetroGrid1
            ' The grid binds to the returned view, so each column index below follows the SELECT
            ' order.
            .DataSource = dtv

            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False

            ' Column settings are positional. Index 0 is ID and indexes 1 to 8 run from pTitle
            ' through SAmountType. Reordering the SELECT list shifts every header set here.
            .Columns(0).HeaderCell.Value = "نمبر"
            .Columns(0).Width = 100

            .Columns(1).HeaderCell.Value = "نام"
            .Columns(1).Width = 230
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(2).HeaderCell.Value = "مقدار"
            .Columns(2).Width = 100
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(3).HeaderCell.Value = "قسم"
            .Columns(3).Width = 100
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(3).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(4).HeaderCell.Value = "کمیشن قسم"
            .Columns(4).Width = 100
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(4).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(5).HeaderCell.Value = " نقد"
            .Columns(5).Width = 100
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(5).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(6).HeaderCell.Value = " ادھار"
            .Columns(6).Width = 100
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(6).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(7).HeaderCell.Value = "خرید رقم"
            .Columns(7).Width = 100
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(7).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            .Columns(8).HeaderCell.Value = "فروخت رقم"
            .Columns(8).Width = 100
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(8).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)

            ' Indexes 9 to 13 hold Dexp, ScommType, the repeated ScommNet and ScommCr, and
            ' smarketfee. They are fetched but hidden.
            .Columns(9).Visible = False
            .Columns(10).Visible = False
            .Columns(11).Visible = False
            .Columns(12).Visible = False
            .Columns(13).Visible = False

            .StyleManager = common.Common.StyleManager()
        End With
    End Sub

    ''' <summary>
    ''' Styling is applied before the first sDataLoad call, which loads every row with no ordering
    ''' clause.
    ''' </summary>
    Private Sub frmItem_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.StyleManager = common.Common.StyleManager()
        Button1.ForeColor = common.Common.ThemeBackColor
        Button2.ForeColor = common.Common.ThemeBackColor
        Button3.ForeColor = common.Common.ThemeBackColor
        Button8.ForeColor = common.Common.ThemeBackColor
        sDataLoad("")
    End Sub

    ''' <summary>
    ''' Forwarding to the edit handler means a double-click gets the same permission check and
    ''' selection rules as the edit button.
    ''' </summary>
    Private Sub MetroGrid1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles MetroGrid1.CellDoubleClick
        Button2_Click(sender, e)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim p As New common.Permission(Me.Tag, 0)
        ' The action runs only when _new(True) returns True for the Permission built from the
        ' form's Tag with 0.
        If p._new(True) Then
            btnStatus = "New"
            Dim Frm As New frmItemCreate
            ' Nothing is passed as the ID because no record exists yet.
            Frm.setParam("New", "نئی اشیاء", Nothing)
            ' The grid reloads only on OK. The dialog is disposed explicitly because a form shown
            ' with ShowDialog is not disposed when it closes.
            If Frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                sDataLoad("")
            End If
            Frm.Dispose()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim p As New common.Permission(Me.Tag, 0)
        If p._edit(True) Then
            If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub
            ' The ID comes from column 0 of the row holding the first selected cell, so any cell
            ' in a row picks that row. For example, clicking the name cell of the row with ID 12
            ' gives "12".
            Dim sId As String = Trim(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value)
            ' The dialog opens only for an ID greater than zero.
            If sId > 0 Then
                Dim Frm As New frmItemCreate
                Frm.setParam("Update", "اشیاء تبدیل", sId)
                If Frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sDataLoad("")
                End If
                Frm.Dispose()
            End If
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim p As New common.Permission(Me.Tag, 0)
        If p._delete(True) Then
            If MetroGrid1.SelectedCells.Count = 0 Then Exit Sub
            Dim sId As String = Trim(MetroGrid1.Rows(MetroGrid1.SelectedCells(0).RowIndex).Cells(0).Value)
            If sId > 0 Then
                Dim Frm As New frmItemCreate
                ' Delete reuses the same dialog in "Delete" mode. The grid refreshes only if that
                ' dialog returns OK.
                Frm.setParam("Delete", "اشیاء ڈیلیٹ", sId)
                If Frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    sDataLoad("")
                End If
                Frm.Dispose()
            End If
        End If
    End Sub

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Closing runs no save or refresh.
        Me.Close()
    End Sub
End Class
