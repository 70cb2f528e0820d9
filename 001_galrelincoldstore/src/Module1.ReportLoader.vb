' Module1 (cold store): the members its routines read that no other file defines.
Partial Module Module1
    ''' <summary>
    ''' The kind of program these routines serve. "mgCS" is the cold store: account lists show the
    ''' city alone instead of city and type.
    ''' </summary>
    Public ProgramWorkingType As String = "mgCS"

    Private TotalRecordCount As Long = -1
    ''' <summary>
    ''' Number of accounts, counted once on first use. Above 30000 the account lists leave the
    ''' balances out.
    ''' </summary>
    Public ReadOnly Property _TotalRecordCount As Long
        Get
            If TotalRecordCount < 0 Then
                Dim dv As DataView = _db.SQLtoDataView("SELECT COUNT(*) AS cnt FROM tblaccounts", Nothing)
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
End Module
