' Module1 (general): the members its routines and ctlItemSearch use that no other file defines.
Partial Module Module1
    ''' <summary>
    ''' The kind of program these routines serve. Only the cold store ("mgCS") shows the city alone
    ''' in the account lists; the general part shows city and type.
    ''' </summary>
    Public ProgramWorkingType As String = ""

    Private TotalRecordCount As Long = -1
    ''' <summary>
    ''' Number of accounts, counted once on first use. Above 30000 the account lists leave the
    ''' balances out.
    ''' </summary>
    Public ReadOnly Property _TotalRecordCount As Long
        Get
            If TotalRecordCount < 0 Then
                Dim dv As DataView = _db.SQLtoDataView("SELECT COUNT(*) AS cnt FROM tblaccounts")
                TotalRecordCount = IIf(dv.Count > 0, Val(dv(0)("cnt").ToString), 0)
            End If
            Return TotalRecordCount
        End Get
    End Property

    ''' <summary>
    ''' Loads a purchase-bill layout ("purchase_bill" .. "purchase_bill_4") from the fvMarket report
    ''' archive.
    ''' </summary>
    Public Function rpt_loader(ByVal rpt_file_name As String) As helper.Viewer.Report
        Return New helper.Viewer.Report("fvMarket", "", rpt_file_name) With {.selected_firm = _db.selected_firm}
    End Function

    ''' <summary>
    ''' The item picked last in ctlItemSearch; it keeps one element.
    ''' </summary>
    Public SearchItem() As helper.common.Common.StructureItem
    ''' <summary>
    ''' Every item of tblproducts, loaded when the search panel opens and filtered by ItemSearch.
    ''' </summary>
    Public ArraySearchBoxItemList() As helper.common.Common.StructureItem

    ''' <summary>
    ''' Loads tblproducts into ArraySearchBoxItemList and shows all of it in the search grid.
    ''' </summary>
    Public Sub ItemSearchDilogDataLoad(ByVal ax As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        Dim _DataView As DataView = _db.SQLtoDataView("SELECT ID,pTitle,Packing,pGroup,CommType,PurcComm,SaleComm,PAmountType,SAmountType,Dexp,ScommType,ScommNet,ScommCr,smarketfee FROM tblproducts ORDER BY ID")
        Dim _Array(_DataView.Count - 1) As helper.common.Common.StructureItem
        For ii As Integer = 0 To _DataView.Count - 1
            With _DataView.Item(ii)
                _Array(ii).ID = Val(.Item("ID").ToString)
                _Array(ii).pTitle = .Item("pTitle").ToString
                _Array(ii).Packing = .Item("Packing").ToString
                _Array(ii).pGroup = .Item("pGroup").ToString
                _Array(ii).CommType = .Item("CommType").ToString
                _Array(ii).PurcComm = .Item("PurcComm").ToString
                _Array(ii).SaleComm = .Item("SaleComm").ToString
                _Array(ii).PAmountType = .Item("PAmountType").ToString
                _Array(ii).SAmountType = .Item("SAmountType").ToString
                _Array(ii).Dexp = .Item("Dexp").ToString
                _Array(ii).ScommType = (Val(.Item("ScommType").ToString) = 1)
                _Array(ii).ScommNet = .Item("ScommNet").ToString
                _Array(ii).ScommCr = .Item("ScommCr").ToString
                _Array(ii).smarketfee = Val(.Item("smarketfee").ToString)
            End With
        Next ii
        ArraySearchBoxItemList = _Array
        ItemSearch("", ArraySearchBoxItemList, ax)
    End Sub

    ''' <summary>
    ''' Lists in the grid, below its header row, the items whose name contains the text or whose
    ''' code starts with it; empty text lists them all. Columns follow ctlItemSearch.dataOut: 0 code,
    ''' 1 name, 2 packing, 3 group, 4-8 commission fields, 9 Dexp, 10-12 sale commission, 13 market fee.
    ''' </summary>
    Public Sub ItemSearch(ByVal text As String, ByVal list() As helper.common.Common.StructureItem, ByVal ax As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic)
        text = Trim(text)
        ax.Rows = 1
        If list Is Nothing Then Exit Sub
        For Each it As helper.common.Common.StructureItem In list
            If text = "" OrElse If(it.pTitle, "").Contains(text) OrElse it.ID.ToString.StartsWith(text) Then
                ax.Rows = ax.Rows + 1
                Dim r As Integer = ax.Rows - 1
                ax.TextMatrix(r, 0) = it.ID.ToString
                ax.TextMatrix(r, 1) = it.pTitle
                ax.TextMatrix(r, 2) = it.Packing
                ax.TextMatrix(r, 3) = it.pGroup
                ax.TextMatrix(r, 4) = it.CommType
                ax.TextMatrix(r, 5) = it.PurcComm
                ax.TextMatrix(r, 6) = it.SaleComm
                ax.TextMatrix(r, 7) = it.PAmountType
                ax.TextMatrix(r, 8) = it.SAmountType
                ax.TextMatrix(r, 9) = it.Dexp
                ax.TextMatrix(r, 10) = IIf(it.ScommType, "1", "0")
                ax.TextMatrix(r, 11) = it.ScommNet
                ax.TextMatrix(r, 12) = it.ScommCr
                ax.TextMatrix(r, 13) = it.smarketfee.ToString
            End If
        Next
    End Sub
End Module
