' Builds a MenuStrip's items from an XML menu file and sends clicks to methods of a DynamicMenu
' controller, chosen by name. The constructor creates the controller, stores the strip and file
' path, then calls LoadDynamicMenu. LoadDynamicMenu reads each Menus/TopLevelMenu element,
' recurses through child elements with loadSubMenu, and then appends a window-list item and an
' exit item. Each item's OnClick attribute is kept in its Tag; DynamicMenuHandler later looks up
' the public DynamicMenu method with that name by reflection and invokes it with the item's text.
' MyRenderer paints item backgrounds in ThemeBackColor.
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Imports System.Xml
Imports galrelin.helper.common
Imports galrelin.helper.common.Common
Imports galrelin.MyModule

Public Class MenuFactory
    Dim _file As String = Nothing
    ''' <summary>
    ''' The constructor replaces this with the strip passed in, so getMenuStrip returns the caller's
    ''' own MenuStrip, now filled.
    ''' </summary>
    Dim _menu_strip As MenuStrip = New MenuStrip
    Sub New(ByVal mdi As MetroFramework.Forms.MetroForm, ByVal ms As MenuStrip, ByVal file As String)
        db.selected_firm = selected_firm
        ' The controller is created before the menu is built so every Click handler wired below
        ' has a target; the strip and file must also be assigned before LoadDynamicMenu, which
        ' reads both.
        DynamicMenuSubController = New DynamicMenu(mdi, db, Client_Size)
        _menu_strip = ms
        _file = file
        LoadDynamicMenu()

    End Sub
    Public Function getMenuStrip()
        Return _menu_strip
    End Function
    Private Sub LoadDynamicMenu()

        ' Clearing first means building into a strip that already has items replaces them instead
        ' of appending duplicates.
        _menu_strip.Items.Clear()
        _menu_strip.Renderer = New MyRenderer
        Dim doc As XmlDocument = New XmlDocument

        doc = loadXML(_file)

        Dim nodes As XmlNodeList = doc.SelectNodes("Menus/TopLevelMenu")

        Dim icon_file As String
        Dim icon_no As Integer
        For x As Integer = 0 To nodes.Count - 1
            Dim node As XmlNode = nodes.Item(x)
            Dim topMenu As New ToolStripMenuItem
            topMenu.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            ' Attributes is Nothing for non-element nodes such as comments or text, so those nodes
            ' add no item.
            If Not node.Attributes Is Nothing Then
                If Not node.Attributes("Name") Is Nothing Then
                    topMenu.Text = node.Attributes("Name").Value
                End If
                If Not node.Attributes("icon") Is Nothing Then
                    ' icon_no keeps the icon number of the last top-level element that has one,
                    ' and the two fixed items below take the next two numbers: a last icon of 7
                    ' gives icons\8.png and icons\9.png, and with no icons at all they use 1.png
                    ' and 2.png.
                    icon_no = node.Attributes("icon").Value

                    icon_file = "icons\" & node.Attributes("icon").Value & ".png"
                    If IO.File.Exists(icon_file) Then
                        topMenu.Image = Common.SafeImageFromFile(icon_file)
                        topMenu.ImageAlign = ContentAlignment.MiddleCenter

                    End If
                End If
                If Not node.Attributes("OnClick") Is Nothing Then
                    topMenu.Tag = node.Attributes("OnClick").Value
                    ' Hover handlers go only on top-level items that have an OnClick attribute;
                    ' sub-items never get them.
                    AddHandler topMenu.Click, AddressOf DynamicMenuHandler
                    AddHandler topMenu.MouseEnter, AddressOf Handler_MouseEnter
                    AddHandler topMenu.MouseLeave, AddressOf Handler_MouseLeave

                End If
                If node.HasChildNodes Then
                    loadSubMenu(topMenu, node.ChildNodes)
                End If
                _menu_strip.Items.Add(topMenu)
            End If
        Next
        'add windows menu
        Dim windows As New ToolStripMenuItem
        windows.Text = "اوپن کی ہوئی فائلز"
        windows.Name = "WindowsList"
        windows.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
        icon_no = icon_no + 1
        icon_file = "icons\" & icon_no.ToString & ".png"
        If IO.File.Exists(icon_file) Then
            windows.Image = Common.SafeImageFromFile(icon_file)
            windows.ImageAlign = ContentAlignment.MiddleCenter

        End If
        _menu_strip.Items.Add(windows)
        ' Setting MdiWindowListItem makes WinForms list the open MDI child windows under this
        ' item, so it needs no OnClick.
        _menu_strip.MdiWindowListItem = windows
        'exit program menu
        Dim exit_item As New ToolStripMenuItem
        exit_item.Text = "اخراج"
        exit_item.Name = "Exit"

        exit_item.Font = New Drawing.Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
        icon_no = icon_no + 1
        icon_file = "icons\" & icon_no.ToString & ".png"
        If IO.File.Exists(icon_file) Then
            exit_item.Image = Common.SafeImageFromFile(icon_file)
            exit_item.ImageAlign = ContentAlignment.MiddleCenter

        End If
        ' The exit item uses the same reflection dispatch, so clicking it invokes the DynamicMenu
        ' public method named _exit.
        exit_item.Tag = "_exit"
        AddHandler exit_item.Click, AddressOf DynamicMenuHandler
        _menu_strip.Items.Add(exit_item)


    End Sub

    ''' <summary>
    ''' Builds one dropdown level recursively: each element child becomes an item under menu, and
    ''' that item's own children are loaded into it before it is added.
    ''' </summary>
    Private Sub loadSubMenu(ByVal menu As ToolStripMenuItem, ByVal nodes As XmlNodeList)
        For x As Integer = 0 To nodes.Count - 1
            Dim node As XmlNode = nodes.Item(x)
            Dim sub_menu As New ToolStripMenuItem
            sub_menu.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            If Not node.Attributes Is Nothing Then
                If Not node.Attributes("Name") Is Nothing Then
                    sub_menu.Text = node.Attributes("Name").Value
                End If
                If Not node.Attributes("icon") Is Nothing Then
                    Dim icon_file As String = "icons\" & node.Attributes("icon").Value & ".png"
                    If IO.File.Exists(icon_file) Then
                        sub_menu.Image = Common.SafeImageFromFile(icon_file)
                        sub_menu.ImageAlign = ContentAlignment.MiddleCenter
                    End If
                End If
                If Not node.Attributes("OnClick") Is Nothing Then
                    sub_menu.Tag = node.Attributes("OnClick").Value
                    AddHandler sub_menu.Click, AddressOf DynamicMenuHandler

                End If
                If node.HasChildNodes Then
                    loadSubMenu(sub_menu, node.ChildNodes)
                End If
                ' A Name of "-" adds a separator instead, and the sub_menu built above, including
                ' any children, is discarded.
                If node.Attributes("Name").Value.Equals("-") Then
                    menu.DropDownItems.Add("-")
                Else
                    menu.DropDownItems.Add(sub_menu)

                End If
            End If
        Next
    End Sub
    Private Sub Handler_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        ' Hovering colours the text with ThemeBackColor; leaving sets it to gray, not back to its
        ' earlier ForeColor.
        item.ForeColor = ThemeBackColor
    End Sub

    Private Sub Handler_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        item.ForeColor = Color.Gray
    End Sub
    Private Sub DynamicMenuHandler(sender As Object, e As EventArgs)
        Dim item As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Try
            ' The target must be a public method of DynamicMenu that accepts one argument, because
            ' item.Text is passed as the only argument.
            If item.Tag.ToString().Length > 0 Then
                Dim objType As Type = GetType(DynamicMenu)
                Dim methodName As String = item.Tag.ToString()
                Dim method As Reflection.MethodInfo = objType.GetMethod(methodName)
                method.Invoke(DynamicMenuSubController, New Object() {item.Text})
            End If
        Catch ex As NullReferenceException
            Debug.WriteLine(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Passes the new client size on to the controller, which otherwise keeps the size it was given
    ''' at construction.
    ''' </summary>
    Public Sub UpdateWindowSzie(ByVal window_size As Drawing.Size)
        DynamicMenuSubController.setWindowSize(window_size)
    End Sub
    Class MyRenderer : Inherits ToolStripProfessionalRenderer
        ''' <summary>
        ''' Selected enabled items get a top-to-bottom gradient from ThemeBackColor to transparent
        ''' plus a one-pixel border, selected disabled items get only the border, and unselected
        ''' items are filled transparent.
        ''' </summary>
        Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
            Dim menuRectangle As New Rectangle(0, 0, e.Item.Width, e.Item.Height)
            Using myBrush As New LinearGradientBrush(menuRectangle, ThemeBackColor, Color.Transparent, LinearGradientMode.Vertical), borderPen As New Pen(ThemeBackColor, 1), clearBrush As New SolidBrush(Color.Transparent)


            ' Shrunk by 2 because DrawRectangle covers width+1 pixels, which keeps the border
            ' inside the item's bounds.
            Dim borderRectangle As New Rectangle(0, 0, e.Item.Width - 2, e.Item.Height - 2)
            If (e.Item.Selected) Then
                If (e.Item.Enabled) Then
                    e.Graphics.FillRectangle(myBrush, menuRectangle)
                    e.Graphics.DrawRectangle(borderPen, borderRectangle)

                Else
                    e.Graphics.FillRectangle(clearBrush, menuRectangle)
                    e.Graphics.DrawRectangle(borderPen, borderRectangle)
                End If
            Else
                e.Graphics.FillRectangle(clearBrush, menuRectangle)
            End If
            End Using

        End Sub

    End Class
End Class
