' frmItem (cold store): the cold-store item list, which is the same tblproducts list as helper.frmItem.
Public Class frmItem
    Inherits helper.frmItem

    ''' <summary>
    ''' DynamicMenu gives this screen no Tag, so it carries its own menu routine name for the
    ''' new/edit/delete permission checks of helper.frmItem.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.Tag = "_form_cold_item"
        Me.Text = "کولڈ سٹور اشیاء"
    End Sub
End Class
