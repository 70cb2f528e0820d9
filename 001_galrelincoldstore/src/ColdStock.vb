' Cold-store stock moves (table tblcoldstock): what the stock-in, stock-out, transfer and customer screens share.
Module ColdStock
    ''' <summary>
    ''' Type of a stock row: goods in, goods out, and the two rows of a transfer between owners.
    ''' </summary>
    Public Const StockInType As String = "آمد"
    Public Const StockOutType As String = "روانگی"
    Public Const StockTransferType As String = "منتقلی"
    ''' <summary>
    ''' The account lists an owner of stored goods is picked from.
    ''' </summary>
    Public Const CustomerListType As String = "Payable Receivable PayableReceivable"

    ''' <summary>
    ''' Runs a SELECT command built with parameters and returns its rows; an error is logged and gives
    ''' an empty view, as dbConnectionController.SQLtoDataView does.
    ''' </summary>
    Public Function CommandDataView(ByVal cmd As SqlClient.SqlCommand) As DataView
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
    ''' The next row id is the highest id plus one, or 1 on an empty table.
    ''' </summary>
    Public Function StockNewId() As Long
        Dim dv As DataView = _db.SQLtoDataView("SELECT TOP 1 id FROM tblcoldstock ORDER BY id DESC", Nothing)
        If dv.Count > 0 Then
            Return Val(dv(0)("id").ToString) + 1
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Quantity of an item one owner has in the store: goods in less goods out.
    ''' </summary>
    Public Function StockBalance(ByVal accId As Long, ByVal itemId As Long) As Double
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT COALESCE(SUM(Qty),0) AS Qty FROM tblcoldstock WHERE AccID=@1 AND ItemID=@2")
        cmd.Parameters.AddWithValue("@1", accId)
        cmd.Parameters.AddWithValue("@2", itemId)
        Dim dv As DataView = CommandDataView(cmd)
        If dv.Count > 0 Then
            Return Val(dv(0)("Qty").ToString)
        End If
        Return 0
    End Function

    ''' <summary>
    ''' One stock row. Qty is positive for goods in and negative for goods out; DocNo is the entry
    ''' number the user notes (the two rows of a transfer share it).
    ''' </summary>
    Public Function StockCommand(ByVal id As Long, ByVal eDate As String, ByVal type As String, ByVal docNo As Long, ByVal accId As Long, ByVal itemId As Long, ByVal qty As Double, ByVal desc As String) As SqlClient.SqlCommand
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblcoldstock(id,eDate,Type,DocNo,AccID,ItemID,Qty,PayDesc) VALUES(@1,@2,@3,@4,@5,@6,@7,@8)")
        cmd.Parameters.AddWithValue("@1", id)
        cmd.Parameters.AddWithValue("@2", eDate)
        cmd.Parameters.AddWithValue("@3", type)
        cmd.Parameters.AddWithValue("@4", docNo)
        cmd.Parameters.AddWithValue("@5", accId)
        cmd.Parameters.AddWithValue("@6", itemId)
        cmd.Parameters.AddWithValue("@7", qty)
        cmd.Parameters.AddWithValue("@8", desc)
        Return cmd
    End Function

    ''' <summary>
    ''' The rows of one type entered on one date, for the list under the entry fields.
    ''' </summary>
    Public Function StockList(ByVal type As String, ByVal eDate As String) As DataView
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("SELECT s.DocNo, a.AcTitle, p.pTitle, p.Packing, ABS(s.Qty) AS Qty, s.PayDesc FROM tblcoldstock s LEFT JOIN tblaccounts a ON a.ID = s.AccID LEFT JOIN tblproducts p ON p.ID = s.ItemID WHERE s.Type=@1 AND s.eDate=@2 ORDER BY s.id")
        cmd.Parameters.AddWithValue("@1", type)
        cmd.Parameters.AddWithValue("@2", eDate)
        Return CommandDataView(cmd)
    End Function
End Module
