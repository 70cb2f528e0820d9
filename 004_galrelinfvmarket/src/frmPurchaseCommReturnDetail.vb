' Merges the purchase-commission return rows picked on another form into one row per vendor, shows
' them in a grid, and on confirmation saves them. The caller fills SelectedItemList and strType
' before the form loads. Load groups the rows into ItemList, which is both the grid's data source
' and the input to the save handler. Saving builds one list of SQL commands per run and runs it in
' a single ExecuteConnectionCommand call.
Imports MetroFramework
Imports galrelin.helper.common

Public Class frmPurchaseCommReturnDetail

    ''' <summary>
    ''' Rows of type frmPurchaseCommReturn.ReturnObject; must be set before Load, which reads them
    ''' only once.
    ''' </summary>
    Public SelectedItemList As New ArrayList
    ''' <summary>
    ''' Passed unchanged to every ledger statement built on save.
    ''' </summary>
    Public strType As String = Nothing

    Private ItemList As New ArrayList

    ''' <summary>
    ''' Per-vendor total, with the ids of the source rows that were merged into it.
    ''' </summary>
    Public Class ReturnObject
        Public Property VenderId As Int64
        Public Property VenderName As String
        Public Property ReturnAmount As Double
        Public Property IdsCount As String
        Public Property Ids As ArrayList = New ArrayList
        Public Property IdsToString As String
    End Class
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub frmPurchaseCommReturnDetail_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        StyleManager = Common.StyleManager()

        Button2.ForeColor = Common.ThemeBackColor
        Button3.ForeColor = Common.ThemeBackColor

        Me.Width = 650


        ' Keyed by vendor id converted to string. For example, three selected rows for vendor 7
        ' with amounts 100, 200 and 50 become one entry of 350 holding three ids.
        Dim Collections As New Dictionary(Of String, ReturnObject)()


        Dim Item As frmPurchaseCommReturn.ReturnObject
        For Each Item In SelectedItemList
            If Collections.ContainsKey(Item.VenderId) Then
                Dim SelectedItem = Collections(Item.VenderId)
                SelectedItem.ReturnAmount += Item.ReturnAmount
                SelectedItem.Ids.Add(Item.Id.ToString)
                Collections(Item.VenderId) = SelectedItem
            Else
                Dim NewItem As New ReturnObject
                NewItem.VenderId = Item.VenderId
                NewItem.VenderName = Item.VenderName
                NewItem.ReturnAmount += Item.ReturnAmount
                NewItem.Ids.Add(Item.Id.ToString)
                Collections.Add(Item.VenderId, NewItem)
            End If
        Next
        ' Cleared so that the grid shows only the groups built in this pass.
        ItemList.Clear()
        Dim Pair As KeyValuePair(Of String, ReturnObject)
        For Each Pair In Collections
            Dim Item1 = Pair.Value
            ' For example, ids 12 and 15 give "12,15", which is later placed straight into the
            ' UPDATE's IN list.
            Item1.IdsToString = String.Join(",", Item1.Ids.ToArray())
            ' Stores the count of merged rows as text for the grid and the narration.
            Item1.IdsCount = Item1.Ids.Count
            ItemList.Add(Item1)
        Next

        With MetroGrid1
            .DataSource = ItemList
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            ' The indices follow the order in which the grid generates columns from ReturnObject's
            ' properties, so reordering those properties moves these labels.
            .Columns(0).HeaderCell.Value = "کھاتہ"
            .Columns(1).HeaderCell.Value = "زمیندار/بوپاری"
            .Columns(2).HeaderCell.Value = "واپسی کی رقم"
            .Columns(3).HeaderCell.Value = "#"
            .Columns(4).HeaderCell.Value = "بل نمبر"

            .Columns(0).Width = 60
            .Columns(1).Width = 150
            .Columns(2).Width = 90
            .Columns(3).Width = 40

            .Columns(2).DefaultCellStyle.Format = "N0"
            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(1).DefaultCellStyle.Font = New Font("Jameel Noori Nastaleeq", 14, FontStyle.Regular)
            .Columns(4).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .StyleManager = Common.StyleManager()

        End With
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' With nothing to save, returns without asking for confirmation.
        If ItemList.Count <= 0 Then
            Exit Sub
        End If
        Dim result As DialogResult = MetroMessageBox.Show(Me, "کیا آپ ان ریکارڈ کو محفوظ کرنا چاہتے ہیں ؟", "نوٹ", MessageBoxButtons.YesNo, MessageBoxIcon.Error, True)

        If result = DialogResult.Yes Then
            Dim cmdlist As New List(Of SqlClient.SqlCommand)
            Dim insertstring As String = "INSERT INTO tblpurchasecomm_r(id,eDate,VendarID,Amount) VALUES(@1,@2,@3,@4)"
            Dim updatestring = "UPDATE tblSalePurchaseTran SET PurchaseComm_rID={0} where ID IN ({1})"

            ' Val gives 0 when the setting is missing or not numeric.
            Dim accountno As Integer = Val(Common.DefaultRefValue("Purc_Commission_Return_Account", ""))
            ' Both counters start one below the next free id, and the loop increments them before
            ' use. Each vendor takes one return id and two transaction ids. If the next
            ' transaction id is 500, the first vendor uses 500 and 501, and the second uses 502
            ' and 503.
            Dim transactionid As Long = _db.TransactionNewId() - 1
            Dim iD As Long = _db.PurchaseReturnNewID() - 1
            For Each Item As ReturnObject In ItemList
                transactionid += 1
                iD += 1
                Dim cmd = _db.getConnectionCommand(insertstring)

                cmd.Parameters.AddWithValue("@1", iD)
                cmd.Parameters.AddWithValue("@2", working_date)
                cmd.Parameters.AddWithValue("@3", Item.VenderId)
                cmd.Parameters.AddWithValue("@4", Item.ReturnAmount)

                cmdlist.Add(cmd)

                Dim community_return_narration =
                " کل بل کی تعداد " & Item.IdsCount & " اور واپسی کی رقم مبلغ -/" & FormatNumber(Item.ReturnAmount, 0) & " روپے " & txtNote.Text

                ' Vendor 10001 gets the return amount in the other of the two amount arguments
                ' than every other vendor.
                If Item.VenderId = 10001 Then
                    cmdlist.Add(PerpeareStatement(iD, transactionid, working_date, strType, Item.VenderId, community_return_narration, 0, Item.ReturnAmount))
                Else
                    cmdlist.Add(PerpeareStatement(iD, transactionid, working_date, strType, Item.VenderId, community_return_narration, Item.ReturnAmount, 0))
                End If

                ' The offsetting entry against the configured account takes the second transaction
                ' id of this pair.
                transactionid += 1

                cmdlist.Add(PerpeareStatement(iD, transactionid, working_date, strType, accountno, Item.VenderName & community_return_narration, 0, Item.ReturnAmount))

                ' Links every merged source row to the return id just inserted.
                cmdlist.Add(_db.getConnectionCommand(String.Format(updatestring, iD, Item.IdsToString)))
            Next

            ' If this returns false, the form stays open and shows no message.
            If _db.ExecuteConnectionCommand(cmdlist) Then
                MetroMessageBox.Show(Me.MdiParent, "واپسی محفوظ ہو گئی ہے۔", "نوٹ", MessageBoxButtons.OK, MessageBoxIcon.Information, True)
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub
End Class
