' Shows every user in a grid and, when one is clicked, fills a panel with one permission item per
' menu entry read from a menu XML file, each showing that user's current rights. A user id is read
' from the hidden first grid column by the click and edit handlers. The panel items are the only
' controls in FlowLayoutPanel1, so the select-all checkbox can walk them as permission items.
' Adding users is limited to the account named "admin", which is also the only one that can open
' the report form.
Imports galrelin.helper.common
Imports galrelin.helper.log
Imports Control_Permission_Item = galrelin.helper.Control_Permission_Item

Public Class frm_User
    Private Sub frm_User_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Theme = Common.Theme
        Me.Style = Common.Style
        Label1.BackColor = Common.ThemeBackColor
        Label8.BackColor = Common.ThemeBackColor
        Label9.BackColor = Common.ThemeBackColor
        Label2.ForeColor = Common.ThemeBackColor
        Label3.ForeColor = Common.ThemeBackColor
        Label4.ForeColor = Common.ThemeBackColor
        Label5.ForeColor = Common.ThemeBackColor
        Label6.ForeColor = Common.ThemeBackColor
        Label7.ForeColor = Common.ThemeBackColor
        Button1.ForeColor = Common.ThemeBackColor
        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor
        Button5.ForeColor = Common.ThemeBackColor

        Label13.BackColor = Common.ThemeBackColor
        Label14.BackColor = Common.ThemeBackColor
        Label15.BackColor = Common.ThemeBackColor
        Label16.BackColor = Common.ThemeBackColor

        ' The report button starts disabled and is enabled only when the selected account's
        ' username is exactly "admin"; Equals is case-sensitive.
        Me.Button3.Enabled = False
        If Common._selected_db_user.username.Equals("admin") Then Me.Button3.Enabled = True

        LoadDBList()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            Dim rowIndex As Integer = MetroGrid1.SelectedCells(0).RowIndex
            Dim prm As Permission = New Permission(Me.Tag, 0)

            ' VB's And evaluates both sides. The message appears only when the user lacks edit
            ' permission and the row is not selected_db_user's own record, so anyone may still
            ' open their own record.
            If Not prm._edit(False) And Not selected_db_user.id = Trim(MetroGrid1.Rows(rowIndex).Cells(0).Value) Then
                prm.DisplayMessage()
            Else
                Using frm As frm_UserDetail = New frm_UserDetail()
                frm.Id = Trim(MetroGrid1.Rows(rowIndex).Cells(0).Value)
                frm.Fullname = Trim(MetroGrid1.Rows(rowIndex).Cells(1).Value)
                frm.Username = Trim(MetroGrid1.Rows(rowIndex).Cells(2).Value)
                ' Without edit permission a user editing their own record can change the other
                ' fields but not the username box.
                If Not prm._edit(False) And selected_db_user.id = Trim(MetroGrid1.Rows(rowIndex).Cells(0).Value) Then
                    frm.txtUser.Enabled = False
                End If
                ' The grid is reloaded only on OK, so a cancelled dialog leaves the list
                ' unchanged.
                If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    LoadDBList()
                End If
                End Using
            End If
        Catch ex As Exception
            log.WriteError(ex.ToString)
        End Try

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim prm As Permission = New Permission(Me.Tag, 0)
        If Not prm._new(True) Then
            Exit Sub
        End If

        ' Passing the permission check is not enough: only the "admin" username may create users.
        If Not Common._selected_db_user.username = "admin" Then
            prm.DisplayMessage()
        Else
            Dim frm As frm_UserDetail = New frm_UserDetail()
            If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                LoadDBList()
            End If
        End If
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Me.Close()
    End Sub

    Private Sub LoadList(ByVal user_id As Integer)

        Dim xmlDoc As New Xml.XmlDocument

        ' Firm types longer than three characters pick their own menu file, for example type
        ' "shop" gives "menu_shop.dat", while "abc" falls back to "menu_default.dat".
        Dim dbname As String = IIf(Len(selected_firm.type) > 3, "menu_" & selected_firm.type & ".dat", "menu_default.dat")
        xmlDoc = Common.loadXML(dbname)
        Dim nodes As Xml.XmlNodeList = xmlDoc.SelectNodes("Menus/TopLevelMenu")
        For i As Integer = 0 To nodes.Count - 1
            Dim node1 As Xml.XmlNode = nodes.Item(i)
            If Not node1.Attributes Is Nothing Then
                If node1.HasChildNodes() Then
                    LoadSubList(node1.ChildNodes, user_id)
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Walks the menu tree depth-first and adds items in document order.
    ''' </summary>
    Private Sub LoadSubList(ByVal nodes As Xml.XmlNodeList, ByVal user_id As Integer)
        For i As Integer = 0 To nodes.Count - 1
            Dim node As Xml.XmlNode = nodes.Item(i)
            If Not node.Attributes Is Nothing Then
                ' Only nodes carrying Name, OnClick and Permission become items. Nodes without
                ' them are skipped, but their children are still searched below.
                If Not node.Attributes("Name") Is Nothing And Not node.Attributes("OnClick") Is Nothing And Not node.Attributes("Permission") Is Nothing Then
                    Try
                        ' Permission letters mark which boxes apply: O open, N new, E edit, D
                        ' delete, L list. For example "oe" becomes "OE", giving Box1 and Box3
                        ' only. The Check values come from the clicked user's stored rights for
                        ' that OnClick reference.
                        Dim permissionFlags As String = node.Attributes("Permission").Value.ToUpper
                        Dim prm As Permission = New Permission(node.Attributes("OnClick").Value, user_id)
                        Dim ctl As Control_Permission_Item = New Control_Permission_Item With {
                            .User = user_id, .Id = prm._id(), .Label = node.Attributes("Name").Value,
                            .Ref = node.Attributes("OnClick").Value,
                            .Box1 = permissionFlags.Contains("O"), .Box2 = permissionFlags.Contains("N"), .Box3 = permissionFlags.Contains("E"), .Box4 = permissionFlags.Contains("D"), .Box5 = permissionFlags.Contains("L"),
                            .Check1 = prm._open(False), .Check2 = prm._new(False), .Check3 = prm._edit(False), .Check4 = prm._delete(False), .Check5 = prm._list(False)
                        }
                        ctl.UpdateDB = True

                        ' The items are editable only when the current user (id 0 here) has list
                        ' permission on this form.
                        ctl.Enabled = New Permission(Me.Tag, 0)._list(False)
                        FlowLayoutPanel1.Controls.Add(ctl)
                    Catch ex As Exception
                        log.WriteError(ex.ToString)
                    End Try

                End If

                If node.HasChildNodes() Then
                    LoadSubList(node.ChildNodes, user_id)
                End If
            End If
        Next

    End Sub

    Public Sub LoadDBList()
        Dim dv As DataView = db.SQLtoDataView("SELECT * FROM users order by name;", Nothing)
        If dv.Count > 0 Then

            MetroGrid1.DataSource = dv
            With MetroGrid1
                ' Only the name column is shown. The handlers still read the hidden id (column 0)
                ' and username (column 2) cells by index.
                .Columns(0).Visible = False
                .Columns(1).Visible = True
                .Columns(2).Visible = False
                .Columns(3).Visible = False
                .AllowUserToAddRows = False
                .AllowUserToDeleteRows = False
                .AllowUserToOrderColumns = False
                .AllowUserToResizeColumns = False
                .AllowUserToResizeRows = False
                .ColumnHeadersVisible = False
                .RowHeadersVisible = False


                .Columns(1).Width = 350
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
                .StyleManager = Common.StyleManager()
            End With
        Else
            ' With no users the grid is hidden, not emptied.
            MetroGrid1.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Remembers the last loaded user so that clicking the same row again does not rebuild the
    ''' panel.
    ''' </summary>
    Private PrevSelectedUser As Integer

    Private Sub MetroGrid1_MouseClick(sender As Object, e As MouseEventArgs) Handles MetroGrid1.MouseClick
        Try
            Dim rowIndex As Integer = MetroGrid1.SelectedCells(0).RowIndex
            Dim user_id As Integer = Trim(MetroGrid1.Rows(rowIndex).Cells(0).Value)
            If Not PrevSelectedUser.Equals(user_id) Then
                PrevSelectedUser = user_id
                Label9.Text = "استعمال کندہ : " & Trim(MetroGrid1.Rows(rowIndex).Cells(2).Value)
                ' The controls are copied out first so they can be cleared from the panel and then
                ' disposed, without changing the collection while iterating it.
                Dim oldItems(FlowLayoutPanel1.Controls.Count - 1) As Control
                FlowLayoutPanel1.Controls.CopyTo(oldItems, 0)
                FlowLayoutPanel1.Controls.Clear()
                For Each oldItem As Control In oldItems
                    oldItem.Dispose()
                Next
                LoadList(user_id)
            End If
        Catch ex As Exception
            log.WriteError(ex.ToString)
        End Try
    End Sub

    Private Sub MetroCheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles MetroCheckBox1.CheckedChanged
        If Not New Permission(Me.Tag, 0)._list(True) Then
            Exit Sub
        End If
        Dim b As Boolean = MetroCheckBox1.Checked
        ' The cast holds because LoadSubList is the only code that adds controls to this panel.
        For Each control As Control_Permission_Item In FlowLayoutPanel1.Controls

            ' Boxes that do not apply to an entry are left untouched.
            If control.Box1 Then control.Check1 = b
            If control.Box2 Then control.Check2 = b
            If control.Box3 Then control.Check3 = b
            If control.Box4 Then control.Check4 = b
            If control.Box5 Then control.Check5 = b
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Dim x = New frmRptUserLogDatetoDate
        If (x.ShowDialog()) Then

        End If

    End Sub
End Class
