' Packs up to three accounts into one tblsalesummery row.
''' <summary>
''' One printed row of the agrai (daily sale) sheets and the not-paid list: up to three accounts side
''' by side, saved as one tblsalesummery row (AccId1..3, AcTitle1..3, City1..3, Address1..3,
''' PrevBalance1..3, SaleAmount1..3). The callers empty tblsalesummery before the first row.
''' </summary>
Public Class AghraiMultiColumn
    Private mAccId(3) As Object
    Private mAcTitle(3) As Object
    Private mCity(3) As Object
    Private mAddress(3) As Object
    Private mPrevBalance(3) As Object
    Private mSaleAmount(3) As Object

    ''' <summary>
    ''' Setting "DailySale_with_LastRecovery" (saved by frm_rpt_DailySaleSummary for its phone and
    ''' last-receipt layouts). When on, an agrai row's address is packed as
    ''' "amount//date//phone//address" of the latest receipt, which those reports split with PARSENAME.
    ''' </summary>
    Private WithLastRecovery As Boolean = Val(helper.common.Common.DefaultRefValue("DailySale_with_LastRecovery", "")) = 1

    ''' <summary>
    ''' Column col (1 to 3) from one AgraiList row (fvMarket.AccountListDailySaleSummary).
    ''' </summary>
    Public Sub setColumn(ByVal col As Integer, ByVal row As DataRowView)
        Dim adr As String = row("Address").ToString()
        If WithLastRecovery Then
            adr = CLng(Val(row("LastRecivedAmount").ToString())) & "//" & row("LastRecivedDate").ToString() & "//" & row("MobileNo").ToString() & "//" & adr
        End If
        setColumn(col, row("AccID"), row("AcTitle"), adr, row("City"), row("SaleAmount"), row("PrevBalance"))
    End Sub

    Public Sub setColumn(ByVal col As Integer, ByVal accID As Object, ByVal title As String, ByVal adr As Object, ByVal cityName As Object, ByVal sale As Object, ByVal balance As Object)
        mAccId(col) = accID
        mAcTitle(col) = title
        mAddress(col) = adr
        mCity(col) = cityName
        mSaleAmount(col) = sale
        mPrevBalance(col) = balance
    End Sub

    ''' <summary>
    ''' Inserts the row. index is the position of the row's first account in the caller's list; the
    ''' table's identity id keeps the rows in that same order.
    ''' </summary>
    Public Sub SaveRow(ByVal index As Integer)
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand(
            "INSERT INTO tblsalesummery (AccId1,AcTitle1,City1,Address1,PrevBalance1,SaleAmount1," &
            "AccId2,AcTitle2,City2,Address2,PrevBalance2,SaleAmount2," &
            "AccId3,AcTitle3,City3,Address3,PrevBalance3,SaleAmount3) VALUES " &
            "(@a1,@t1,@c1,@d1,@p1,@s1,@a2,@t2,@c2,@d2,@p2,@s2,@a3,@t3,@c3,@d3,@p3,@s3)")
        For c As Integer = 1 To 3
            cmd.Parameters.AddWithValue("@a" & c, IIf(mAccId(c) Is Nothing, DBNull.Value, mAccId(c)))
            cmd.Parameters.AddWithValue("@t" & c, IIf(mAcTitle(c) Is Nothing, DBNull.Value, mAcTitle(c)))
            cmd.Parameters.AddWithValue("@c" & c, IIf(mCity(c) Is Nothing, DBNull.Value, mCity(c)))
            cmd.Parameters.AddWithValue("@d" & c, IIf(mAddress(c) Is Nothing, DBNull.Value, mAddress(c)))
            cmd.Parameters.AddWithValue("@p" & c, IIf(mPrevBalance(c) Is Nothing, 0, mPrevBalance(c)))
            cmd.Parameters.AddWithValue("@s" & c, IIf(mSaleAmount(c) Is Nothing, DBNull.Value, mSaleAmount(c)))
        Next
        _db.ExecuteConnectionCommand(cmd)
    End Sub
End Class
