' Saves sales and purchase bills and builds the day's report data.
''' <summary>
''' Ledger convention of this program (as the receipt, payment, bakri and commission-return code
''' writes it): Debit is "jama" (in the account's favour; money in for a cash account) and Credit is
''' "banam" (charged to the account; money out for a cash account). Account 10001 is the cash
''' buyer/seller, as in frmDailySale and frmPurchaseBillDetails. Every amount posted is a whole
''' number, because the change logs parse Debit and Credit with Integer.Parse.
''' </summary>
Partial Public Module fvMarket
    ''' <summary>
    ''' The working date ("yyyy-MM-dd"). Not a second source of truth: galrelin.MyModule.working_date
    ''' (006) is the one the user sets (DateSelection, MDIParent); 006 hands it on to this field the
    ''' way DynamicMenu hands on _db. fvmarket only reads it.
    ''' </summary>
    Public working_date As String = Now.Date.ToString("yyyy-MM-dd")

    Private Const CashAccount As Long = 10001
    Private Const OpeningType As String = "ابتدائی رقم"
    ''' <summary>Buyer accounts of the agrai lists (the SaleCustomerwise filter of Module1.AccountListType).</summary>
    Private Const BuyerFilter As String = "(a.Type=N'خرید کنندہ' OR (a.Type=N'فروخت کنندہ' AND a.Type1=1))"

#Region "Helpers"
    Private Function Setting(ByVal ref As String) As String
        Return helper.common.Common.DefaultRefValue(ref, "")
    End Function

    ''' <summary>An account number setting; the default is what frm_settings saves for an empty picker.</summary>
    Private Function AccountSetting(ByVal ref As String, ByVal defaultAccount As Long) As Long
        Dim v As Long = CLng(Val(Setting(ref)))
        Return IIf(v > 0, v, defaultAccount)
    End Function

    Private Function Whole(ByVal amount As Double) As Double
        Return Math.Round(amount, 0, MidpointRounding.AwayFromZero)
    End Function

    Private Function DayText(ByVal d As Date) As String
        Return d.ToString("yyyy-MM-dd")
    End Function

    Private Function WorkingDay() As Date
        Return Convert.ToDateTime(working_date).Date
    End Function

    ''' <summary>
    ''' "(SELECT id FROM tblaccounts WHERE ...)" for account tags of config\AccountDefinition.dat,
    ''' e.g. "Cash Bank".
    ''' </summary>
    Private Function AccountsOf(ByVal tags As String) As String
        Return "(SELECT id FROM tblaccounts WHERE " & helper.common.Common.AccountListTypeFilter(tags) & ")"
    End Function

    ''' <summary>Runs a SELECT whose values are @1, @2 ... in the order given.</summary>
    Private Function Query(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand(sql)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@" & (i + 1), IIf(values(i) Is Nothing, DBNull.Value, values(i)))
        Next
        Dim dt As New DataTable
        Try
            Using da As New SqlClient.SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
        Catch ex As SqlClient.SqlException
            helper.log.log.WriteError(sql)
            helper.log.log.WriteError(ex.ToString())
        End Try
        Return dt
    End Function

    Private Function Sum(ByVal dt As DataTable, ByVal column As String) As Double
        Dim total As Double = 0
        For Each r As DataRow In dt.Rows
            total += Val(r(column).ToString())
        Next
        Return total
    End Function

    Private Function FirstValue(ByVal dt As DataTable, ByVal column As String) As Double
        If dt.Rows.Count > 0 Then Return Val(dt.Rows(0)(column).ToString())
        Return 0
    End Function

    ''' <summary>One tblTransactionAC row, as Voucher writes it: id, eDate, Type, DocNo, AccID, PayDesc, Debit, Credit, EntryGroup.</summary>
    Private Function LedgerCommand(ByVal tranId As Long, ByVal eDate As String, ByVal type As String, ByVal docNo As Long, ByVal accId As Long, ByVal narration As String, ByVal debit As Double, ByVal credit As Double, ByVal group As String) As SqlClient.SqlCommand
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand("INSERT INTO tblTransactionAC(id,eDate,Type,DocNo,accID,payDesc,Debit,Credit,EntryGroup) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9)")
        cmd.Parameters.AddWithValue("@1", tranId)
        cmd.Parameters.AddWithValue("@2", eDate)
        cmd.Parameters.AddWithValue("@3", type)
        cmd.Parameters.AddWithValue("@4", docNo)
        cmd.Parameters.AddWithValue("@5", accId)
        cmd.Parameters.AddWithValue("@6", narration)
        cmd.Parameters.AddWithValue("@7", debit)
        cmd.Parameters.AddWithValue("@8", credit)
        cmd.Parameters.AddWithValue("@9", IIf(group Is Nothing, DBNull.Value, group))
        Return cmd
    End Function

    Private Function Command(ByVal sql As String, ByVal ParamArray values() As Object) As SqlClient.SqlCommand
        Dim cmd As SqlClient.SqlCommand = _db.getConnectionCommand(sql)
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@" & (i + 1), IIf(values(i) Is Nothing, DBNull.Value, values(i)))
        Next
        Return cmd
    End Function
#End Region

#Region "Saving"
    ''' <summary>
    ''' One ledger row of a commission return (frmPurchaseCommReturnDetail): id is the return number
    ''' (DocNo, so the return's delete finds it by Type and DocNo), tranId the ledger row id.
    ''' </summary>
    Public Function PerpeareStatement(ByVal id As Long, ByVal tranId As Long, ByVal eDate As String, ByVal type As String, ByVal accId As Long, ByVal narration As String, ByVal debit As Double, ByVal credit As Double) As SqlClient.SqlCommand
        Return LedgerCommand(tranId, eDate, type, id, accId, narration, debit, credit, Nothing)
    End Function

    Public Function SaveAghraiRecord(ByVal tranId As Long, ByVal strType As String, ByVal group As String, ByVal venderId As String, ByVal venderName As String, ByVal item As helper.common.Common.StructureItem, ByVal sale As SaleObject, ByVal eDate As Date, ByVal saleCommType As String) As List(Of SqlClient.SqlCommand)
        Return SaveAghraiRecord(tranId, strType, group, venderId, venderName, item, sale, DayText(eDate), saleCommType)
    End Function

    ''' <summary>
    ''' The commands for one sale (agrai) whose tblSalePurchaseTran row tranId already exists. The
    ''' caller soft-deletes the old rows first when changing a sale. Per buyer row: a tblsaledetails
    ''' line, a tblsale_as_supply line when loaded, and the ledger rows (Type strType, DocNo tranId,
    ''' EntryGroup group): the buyer is charged (Credit) goods + commission + market fee; the cash
    ''' buyer 10001 takes it in (Debit); money received on the spot is jama for the buyer and cash in
    ''' for Recived_cash_account. The settings' sale accounts take the totals (Debit): cash and credit
    ''' goods, cash and credit commission, market fee. Commission per row is rounded with sRoundValue
    ''' (Common.AmountRoundUpDown); goods, fee and received are whole rupees. Last, the header row is
    ''' filled and marked SaleStatus 'YES'.
    ''' </summary>
    Public Function SaveAghraiRecord(ByVal tranId As Long, ByVal strType As String, ByVal group As String, ByVal venderId As String, ByVal venderName As String, ByVal item As helper.common.Common.StructureItem, ByVal sale As SaleObject, ByVal eDate As String, ByVal saleCommType As String) As List(Of SqlClient.SqlCommand)
        Dim list As New List(Of SqlClient.SqlCommand)
        Dim sRoundValue As Integer = CInt(Val(Setting("sRoundValue")))
        Dim recivedCash As Long = AccountSetting("Recived_cash_account", CashAccount)

        Dim ledgerId As Long = _db.TransactionNewId()
        Dim detailId As Long = _db.SaleDetailsNewId()

        Dim cashGoods As Double = 0, creditGoods As Double = 0, cashComm As Double = 0, creditComm As Double = 0
        Dim fees As Double = 0, qty As Double = 0, recived As Double = 0
        Dim itemText As String = Trim(item.pTitle & " " & item.Packing)

        For Each row As SaleObject.SaleSingleRowDetails In sale.Rows
            Dim accId As Long = CLng(Val(row.id))
            If accId <= 0 Then Continue For
            Dim goods As Double = Whole(row.Amount.Total)
            Dim comm As Double = helper.common.Common.AmountRoundUpDown(row.Amount.TotalComm, sRoundValue)
            Dim fee As Double = Whole(row.Amount.MarketFee)
            Dim rec As Double = Whole(row.Amount.RecivedAmount)
            Dim narration As String = "فروخت نمبر " & tranId & " " & itemText & " " & row.Amount.Qty & "/" & row.Amount.Price & " " & venderName
            Dim buyerLedgerId As Long = ledgerId

            If accId = CashAccount Then
                list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, accId, narration, goods + comm + fee, 0, group))
                ledgerId += 1
                cashGoods += goods
                cashComm += comm
            Else
                list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, accId, narration, 0, goods + comm + fee, group))
                ledgerId += 1
                If rec > 0 Then
                    list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, accId, "فروخت نمبر " & tranId & " رقم وصول کی", rec, 0, group))
                    ledgerId += 1
                    list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, recivedCash, "فروخت نمبر " & tranId & " رقم وصول کی " & row.name, rec, 0, group))
                    ledgerId += 1
                    recived += rec
                End If
                creditGoods += goods
                creditComm += comm
            End If
            fees += fee
            qty += row.Amount.Qty

            list.Add(Command("INSERT INTO tblsaledetails(id,sKey,CustomerID,Qty,Rate,Comm,CommAmount,TotlaAmount,RecivedAmount,smarketfee,btkey,SaleAsSupply) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9,@10,@11,@12)",
                             detailId, tranId, accId, row.Amount.Qty, row.Amount.Price, row.Amount.Commission, comm, goods + comm, rec, fee, buyerLedgerId, IIf(row.SaleAsSupply, 1, 0)))
            detailId += 1

            If row.SaleAsSupply Then
                list.Add(Command("INSERT INTO tblsale_as_supply(sKey,eDate,vID,iID,Qty,Rate,Amount) VALUES(@1,@2,@3,@4,@5,@6,@7)",
                                 tranId, eDate, accId, CLng(item.ID), row.Amount.Qty, row.Amount.Price, goods + comm + fee))
            End If
        Next

        Dim saleText As String = "فروخت نمبر " & tranId & " " & itemText & " " & venderName
        If cashGoods > 0 Then list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, AccountSetting("Sale_Cash_Account", 80651), saleText, cashGoods, 0, group)) : ledgerId += 1
        If creditGoods > 0 Then list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, AccountSetting("Sale_Credit_Account", 80652), saleText, creditGoods, 0, group)) : ledgerId += 1
        If cashComm > 0 Then list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, AccountSetting("Sale_Comm_Cash_Account", 80653), saleText, cashComm, 0, group)) : ledgerId += 1
        If creditComm > 0 Then list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, AccountSetting("Sale_Comm_Credit_Account", 80654), saleText, creditComm, 0, group)) : ledgerId += 1
        If fees > 0 Then list.Add(LedgerCommand(ledgerId, eDate, strType, tranId, AccountSetting("smarketfee_account", 80655), saleText, fees, 0, group)) : ledgerId += 1

        list.Add(Command("UPDATE tblSalePurchaseTran SET eDate=@1,vID=@2,iID=@3,EntryGroup=@4,SaleCommType=@5,netSaleAmount=@6,creditSaleAmount=@7," &
                         "NetSaleComm=@8,creditSaleComm=@9,SaleQty=@10,RecivedAmount=@11,TotalSaleAmount=@12,SaleStatus='YES' WHERE ID=@13",
                         eDate, CLng(Val(venderId)), CLng(item.ID), group, CLng(Val(saleCommType)), cashGoods, creditGoods,
                         cashComm, creditComm, qty, recived, cashGoods + creditGoods, tranId))
        Return list
    End Function

    ''' <summary>
    ''' The commands for one purchase bill whose tblSalePurchaseTran row id already exists (the
    ''' caller soft-deletes the old rows first when changing it): tblpurchasedetails lines with their
    ''' tblpurchasedetails_sl sale links (the linked sales get PurchaseID = id), one
    ''' tblpurchaseexpence row, and the ledger rows (Type tranType, DocNo id). The vendor is jama
    ''' (Debit) for the goods against Purc_Account; commission, rent and the four expenses are charged
    ''' to him (Credit) and go jama to their accounts; cash paid on the spot (NetPayAmount) and the
    ''' payment at save time (payAmount) are charged to him and paid out of Payment_cash_account. For
    ''' the cash seller 10001 the goods are cash out against Purc_Net_Account and the deductions cash
    ''' in. The sale/bill difference moves between the purchase account and Purc_Rate_def_Account.
    ''' Commission: as given by the bill (vendor rate or typed); with gPurchaseCommType "asItem" and
    ''' none given, per item from tblproducts (PurcComm, CommType 1 per unit / per mun, else percent).
    ''' A commission worked out from a rate is rounded with pRoundValue. Last, the header is filled
    ''' and marked PurchaseStatus 'YES'.
    ''' </summary>
    Public Function SavePurchaseRecord(ByVal btnStatus As String, ByVal id As Long, ByVal eDate As String, ByVal tranType As String, ByVal obj As PurchaseObject, ByVal payAmount As Double) As List(Of SqlClient.SqlCommand)
        Dim list As New List(Of SqlClient.SqlCommand)
        Dim pRoundValue As Integer = CInt(Val(Setting("pRoundValue")))
        Dim vendor As Long = CLng(Val(obj.VendorId))
        Dim isCash As Boolean = (vendor = CashAccount)

        ' Commission (the return is stored as the bill worked it out; it is paid later by frmPurchaseCommReturn).
        Dim commPercentage As Double = obj.Commission.Percentage
        Dim commission As Double = obj.Commission.Amount
        If commission > 0 And commPercentage > 0 Then
            commission = helper.common.Common.AmountRoundUpDown(commission, pRoundValue)
        ElseIf commission <= 0 And obj.PurchaseCommType = "asItem" Then
            commPercentage = 0
            Dim TotalKgInMun As Double = Val(Setting("TotalKgInMun"))
            For Each r As PurchaseObject.PurchaseRowItemDetails In obj.Rows
                Dim p As DataTable = Query("SELECT PurcComm,CommType,PAmountType FROM tblproducts WHERE ID=@1", CLng(r.Id))
                If p.Rows.Count > 0 Then
                    Dim rate As Double = Val(p.Rows(0)("PurcComm").ToString())
                    If Val(p.Rows(0)("CommType").ToString()) = 1 Then
                        commission += rate * IIf(Val(p.Rows(0)("PAmountType").ToString()) = 3 And TotalKgInMun > 0, r.Qty / TotalKgInMun, r.Qty)
                    Else
                        commission += r.Amount * rate / 100
                    End If
                End If
            Next
            commission = helper.common.Common.AmountRoundUpDown(commission, pRoundValue)
        End If
        Dim finalAmount As Double = obj.Amount - (obj.TotalExpence + commission)

        ' Lines and sale links.
        Dim detailId As Long = _db.PurchasDetailsNewId()
        Dim saleIds As New List(Of Long)
        Dim items As New List(Of String)
        For Each r As PurchaseObject.PurchaseRowItemDetails In obj.Rows
            list.Add(Command("INSERT INTO tblpurchasedetails(ID,pKey,ItemID,Qty,Rate,Amount,eDate) VALUES(@1,@2,@3,@4,@5,@6,@7)",
                             detailId, id, CLng(r.Id), r.Qty, r.Rate, r.Amount, eDate))
            For Each s As String In Split(r.SaleId, ",").Distinct()
                Dim saleId As Long = CLng(Val(s))
                If saleId > 0 Then
                    list.Add(Command("INSERT INTO tblpurchasedetails_sl(pdKey,SaleID) VALUES(@1,@2)", detailId, saleId))
                    If Not saleIds.Contains(saleId) Then saleIds.Add(saleId)
                End If
            Next
            items.Add(Trim(r.Name) & " " & r.Qty & "/" & r.Rate)
            detailId += 1
        Next
        For Each saleId As Long In saleIds
            list.Add(Command("UPDATE tblSalePurchaseTran SET PurchaseID=@1 WHERE ID=@2", id, saleId))
        Next

        list.Add(Command("INSERT INTO tblpurchaseexpence(id,PurchaseID,InstallmentNo,MicsExpense,LabourExpence,TelePhonePostExpence,AccountantFee,NetPayAmount,VehicleRent,VehicleNumber) VALUES(@1,@2,@3,@4,@5,@6,@7,@8,@9,@10)",
                         _db.PurchaseexpenceNewId(), id, obj.AdvanceRecivedNo, obj.Expenses.Expence4, obj.Expenses.Expence3, obj.Expenses.Expence2, obj.Expenses.Expence1,
                         obj.NetPayAmount, obj.VehicleRent, obj.VehicleNumber))
        ' A new bill moves the vendor's advance installment counter on (frmPurchaseBillDetails reads it + 1).
        If btnStatus = "New" And obj.AdvanceRecivedNo > 0 And Not isCash Then
            list.Add(Command("UPDATE tblaccounts SET AdvanceRecivedNo=@1 WHERE ID=@2", obj.AdvanceRecivedNo, vendor))
        End If

        ' Ledger.
        Dim ledgerId As Long = _db.TransactionNewId()
        Dim billText As String = "بل نمبر " & id & " " & String.Join("، ", items.ToArray()) & IIf(Len(Trim(obj.NetSaleVenderName)) > 0, " " & obj.NetSaleVenderName, "")
        Dim purchaseAccount As Long = IIf(isCash, AccountSetting("Purc_Net_Account", 80661), AccountSetting("Purc_Account", 80662))
        Dim cashOut As Long = AccountSetting("Payment_cash_account", CashAccount)

        If obj.Amount > 0 Then
            If isCash Then
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, vendor, billText, 0, obj.Amount, Nothing)) : ledgerId += 1
            Else
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, vendor, billText, obj.Amount, 0, Nothing)) : ledgerId += 1
            End If
            list.Add(LedgerCommand(ledgerId, eDate, tranType, id, purchaseAccount, obj.VendorName & " " & billText, 0, obj.Amount, Nothing)) : ledgerId += 1
        End If

        Dim charges As New List(Of KeyValuePair(Of String, Double()))
        charges.Add(New KeyValuePair(Of String, Double())("کمیشن", {commission, AccountSetting("Purc_Commission_Account", 80663)}))
        charges.Add(New KeyValuePair(Of String, Double())("کرایہ", {obj.VehicleRent, AccountSetting("Bill_Vehicle_Rent_Account", 30661)}))
        charges.Add(New KeyValuePair(Of String, Double())(Setting("Bill_Expence_1_Caption"), {obj.Expenses.Expence1, AccountSetting("Bill_Expence_1_Account", 80664)}))
        charges.Add(New KeyValuePair(Of String, Double())(Setting("Bill_Expence_2_Caption"), {obj.Expenses.Expence2, AccountSetting("Bill_Expence_2_Account", 30662)}))
        charges.Add(New KeyValuePair(Of String, Double())(Setting("Bill_Expence_3_Caption"), {obj.Expenses.Expence3, AccountSetting("Bill_Expence_3_Account", 30663)}))
        charges.Add(New KeyValuePair(Of String, Double())(Setting("Bill_Expence_4_Caption"), {obj.Expenses.Expence4, AccountSetting("Bill_Expence_4_Account", 30664)}))
        For Each c As KeyValuePair(Of String, Double()) In charges
            Dim amount As Double = c.Value(0)
            If amount <= 0 Then Continue For
            Dim narration As String = "بل نمبر " & id & " " & c.Key
            If isCash Then
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, vendor, narration, amount, 0, Nothing)) : ledgerId += 1
            Else
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, vendor, narration, 0, amount, Nothing)) : ledgerId += 1
            End If
            list.Add(LedgerCommand(ledgerId, eDate, tranType, id, CLng(c.Value(1)), obj.VendorName & " " & narration, amount, 0, Nothing)) : ledgerId += 1
        Next

        If Not isCash Then
            For Each paid As Double In {CDbl(obj.NetPayAmount), Whole(payAmount)}
                If paid <= 0 Then Continue For
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, vendor, "بل نمبر " & id & " رقم ادا کی", 0, paid, Nothing)) : ledgerId += 1
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, cashOut, "بل نمبر " & id & " رقم ادا کی " & obj.VendorName, 0, paid, Nothing)) : ledgerId += 1
            Next
        End If

        Dim difference As Double = obj.SaleDifference
        If difference <> 0 Then
            Dim rateDefAccount As Long = AccountSetting("Purc_Rate_def_Account", 80665)
            Dim narration As String = "بل نمبر " & id & " فروخت و خرید فرق " & obj.VendorName
            If difference > 0 Then
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, rateDefAccount, narration, difference, 0, Nothing)) : ledgerId += 1
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, purchaseAccount, narration, 0, difference, Nothing)) : ledgerId += 1
            Else
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, rateDefAccount, narration, 0, -difference, Nothing)) : ledgerId += 1
                list.Add(LedgerCommand(ledgerId, eDate, tranType, id, purchaseAccount, narration, -difference, 0, Nothing)) : ledgerId += 1
            End If
        End If

        Dim firstItem As Long = 0
        If obj.Rows.Count > 0 Then firstItem = obj.Rows(0).Id
        list.Add(Command("UPDATE tblSalePurchaseTran SET eDate=@1,vID=@2,iID=@3,NetSaleVenderName=@4,pNote=@5,PurchaseCommType=@6,PurchaseComm=@7,PurchaseCommAmount=@8," &
                         "PurchaseComm_r=@9,PurchaseCommAmount_r=@10,PurchaseAmount=@11,PurchaseQty=@12,AmountDefrenceSale_Purchase=@13,TotalPurchaseExpence=@14," &
                         "TotalPurchaseAmount=@15,PayAmount=@16,PurchaseStatus='YES' WHERE ID=@17",
                         eDate, vendor, firstItem, obj.NetSaleVenderName, obj.Note, obj.PurchaseCommType, commPercentage, commission,
                         obj.Commission.PercentageReturn, obj.Commission.AmountReturn, obj.Amount, obj.TotalQty, difference, obj.TotalExpence,
                         finalAmount, Whole(payAmount), id))
        Return list
    End Function
#End Region

#Region "Printing"
    ''' <summary>
    ''' Prints or shows one purchase bill (QryPurchaseDetails rows of billId) from reports\fvMarket.
    ''' billPrintNo is the setting BillSaveTime_Auto_PrintBillNo plus ".": its number before the
    ''' first "." picks the layout (1 purchase_bill, 2 purchase_bill_1 ... 7 purchase_bill_6).
    ''' </summary>
    Public Sub SingleBillPrint(ByVal billId As Long, ByVal billPrintNo As String, ByVal print As Boolean, ByVal RecordSelectionFormula As String)
        Dim layout As Integer = CInt(Val(Split(billPrintNo & ".", ".")(0)))
        Dim report As String = IIf(layout <= 1, "purchase_bill", "purchase_bill_" & (layout - 1))
        Dim dt As DataTable = Query("SELECT * FROM QryPurchaseDetails WHERE ID=@1", billId)
        Dim r As New helper.Viewer.Report("fvMarket", "بل نمبر " & billId, report) With {.selected_firm = _db.selected_firm}
        r.Parameters(dt, RecordSelectionFormula)
        r.ShowView(print, False)
    End Sub
#End Region

#Region "Lists"
    ''' <summary>
    ''' Buyers who in the last -days days (from the working date) paid in less than they bought.
    ''' saleStatus False: only buyers who bought in the period; True: also buyers who bought nothing
    ''' but owe and paid nothing. Columns: AccID, AcTitle, Address, MobileNo, Type, City, cBalance
    ''' (owed), SaleEntryCount, SaleAmount, RecivedEntryCount, RecivedAmount, Percentage.
    ''' </summary>
    Public Function ReportNotProperRecoveryList(ByVal days As Integer, ByVal saleStatus As Boolean) As DataView
        Return New DataView(NotProperRecovery(WorkingDay().AddDays(days), WorkingDay(), saleStatus))
    End Function

    Private Function NotProperRecovery(ByVal fromDate As Date, ByVal toDate As Date, ByVal saleStatus As Boolean) As DataTable
        Dim condition As String = IIf(saleStatus,
            "(COALESCE(r.RecivedAmount,0) < COALESCE(s.SaleAmount,0) OR COALESCE(r.RecivedAmount,0) = 0)",
            "COALESCE(s.SaleAmount,0) > 0 AND COALESCE(r.RecivedAmount,0) < s.SaleAmount")
        Dim sql As String =
            "WITH s AS (SELECT sd.CustomerID AS AccID, COUNT(DISTINCT sd.sKey) AS SaleEntryCount, SUM(sd.TotlaAmount + COALESCE(sd.smarketfee,0)) AS SaleAmount " &
            "FROM tblsaledetails sd INNER JOIN tblSalePurchaseTran t ON t.ID = sd.sKey " &
            "WHERE COALESCE(sd.IsDeleted,0)=0 AND COALESCE(t.IsDeleted,0)=0 AND t.SaleStatus='YES' AND t.eDate BETWEEN @1 AND @2 GROUP BY sd.CustomerID), " &
            "r AS (SELECT AccID, COUNT(*) AS RecivedEntryCount, SUM(Debit) AS RecivedAmount FROM tblTransactionAC " &
            "WHERE COALESCE(IsDeleted,0)=0 AND Debit>0 AND Type<>@3 AND eDate BETWEEN @1 AND @2 GROUP BY AccID), " &
            "b AS (SELECT AccID, SUM(Credit) - SUM(Debit) AS cBalance FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@2 GROUP BY AccID) " &
            "SELECT a.ID AS AccID, a.AcTitle, a.Address, a.MobileNo, a.Type, a.City, b.cBalance, s.SaleEntryCount, s.SaleAmount, r.RecivedEntryCount, r.RecivedAmount, " &
            "CASE WHEN COALESCE(s.SaleAmount,0) > 0 THEN CAST(ROUND(COALESCE(r.RecivedAmount,0) * 100.0 / s.SaleAmount, 0) AS int) ELSE NULL END AS Percentage " &
            "FROM tblaccounts a INNER JOIN b ON b.AccID = a.ID LEFT JOIN s ON s.AccID = a.ID LEFT JOIN r ON r.AccID = a.ID " &
            "WHERE " & BuyerFilter & " AND b.cBalance > 0 AND " & condition & " ORDER BY a.AcTitle"
        Return Query(sql, DayText(fromDate), DayText(toDate), OpeningType)
    End Function

    ''' <summary>
    ''' Sellers whose goods were sold in the last -days days (from the working date). Columns:
    ''' AccID, AcTitle, Address, MobileNo, Type, City, Items (item qty), Commission, CommissionReturn,
    ''' BillAmount (their bills in the period), Balance (Debit - Credit, jama positive).
    ''' </summary>
    Public Function ActiveAccountList(ByVal days As Integer) As DataView
        Return New DataView(ActiveAccounts(WorkingDay().AddDays(days), WorkingDay()))
    End Function

    Private Function ActiveAccounts(ByVal fromDate As Date, ByVal toDate As Date) As DataTable
        Dim sql As String =
            "WITH vi AS (SELECT vID, iID, SUM(SaleQty) AS Qty FROM tblSalePurchaseTran " &
            "WHERE SaleStatus='YES' AND COALESCE(IsDeleted,0)=0 AND eDate BETWEEN @1 AND @2 GROUP BY vID, iID), " &
            "i AS (SELECT vi.vID, STRING_AGG(CONVERT(NVarChar(MAX), CONCAT(p.pTitle, ' ', p.Packing, ' ', CAST(vi.Qty AS int))), N'، ') AS Items " &
            "FROM vi LEFT JOIN tblproducts p ON p.ID = vi.iID GROUP BY vi.vID), " &
            "bl AS (SELECT vID, SUM(PurchaseCommAmount) AS Commission, SUM(PurchaseCommAmount_r) AS CommissionReturn, SUM(TotalPurchaseAmount) AS BillAmount " &
            "FROM tblSalePurchaseTran WHERE PurchaseStatus='YES' AND COALESCE(IsDeleted,0)=0 AND eDate BETWEEN @1 AND @2 GROUP BY vID), " &
            "bal AS (SELECT AccID, SUM(Debit) - SUM(Credit) AS Balance FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@2 GROUP BY AccID) " &
            "SELECT a.ID AS AccID, a.AcTitle, a.Address, a.MobileNo, a.Type, a.City, i.Items, COALESCE(bl.Commission,0) AS Commission, " &
            "COALESCE(bl.CommissionReturn,0) AS CommissionReturn, COALESCE(bl.BillAmount,0) AS BillAmount, COALESCE(bal.Balance,0) AS Balance " &
            "FROM i INNER JOIN tblaccounts a ON a.ID = i.vID LEFT JOIN bl ON bl.vID = a.ID LEFT JOIN bal ON bal.AccID = a.ID ORDER BY a.AcTitle"
        Return Query(sql, DayText(fromDate), DayText(toDate))
    End Function

    ''' <summary>
    ''' The agrai (daily sale) list of buyers for eDate in .AgraiList. listType "SaleCustomerwise"
    ''' (ordered by the DailySale_ListOrder setting: NAME, CODE or BALANCE), "SaleCustomerwise1" (the
    ''' same grouped by city first) or "SaleCitywise" (only the city cityName, or the setting
    ''' DailySale_City_Name when Nothing; "B!a!,B!b!" picks several). groupList keeps the buyers whose
    ''' Address is groupName. Buyers with nothing owed and no sale that day are left out unless
    ''' DailySale_ItemWithZeroBalance is 1; forReport with DailySale_ItemMarkedList 1 keeps only the
    ''' marked ones (Type2 = 1). Columns: AccID, AcTitle, Address, City, MobileNo, Type2, PrevBalance
    ''' (owed before the day), SaleDescription, SaleAmount (the day's charge), Comm, cBalance (owed
    ''' after the day), RecivedAmount (the day's), LastRecivedAmount, LastRecivedDate.
    ''' </summary>
    Public Function AccountListDailySaleSummary(ByVal eDate As String, ByVal listType As String, ByVal groupList As Boolean, ByVal groupName As String, ByVal cityName As String, ByVal forReport As Boolean) As helper.common.Common.fvMarketDailyReportData
        Dim result As New helper.common.Common.fvMarketDailyReportData
        result.edate = eDate
        result.SaleCommText = Setting("SalecommText")

        Dim values As New List(Of Object) From {eDate, OpeningType}
        Dim where As String = BuyerFilter
        If groupList Then
            values.Add(groupName)
            where &= " AND a.Address=@" & values.Count
        End If
        If listType = "SaleCitywise" Then
            If cityName Is Nothing Then cityName = Setting("DailySale_City_Name")
            Dim names As New List(Of String)
            For Each part As String In Split(cityName, ",")
                If part.StartsWith("B!") Then part = part.Substring(2).TrimEnd("!"c)
                values.Add(Trim(part))
                names.Add("@" & values.Count)
            Next
            where &= " AND a.City IN (" & String.Join(",", names.ToArray()) & ")"
        End If
        If Val(Setting("DailySale_ItemWithZeroBalance")) <> 1 Then
            where &= " AND (COALESCE(b.cBalance,0)<>0 OR COALESCE(b.PrevBalance,0)<>0 OR s.AccID IS NOT NULL)"
        End If
        If forReport And Val(Setting("DailySale_ItemMarkedList")) = 1 Then
            where &= " AND a.Type2=1"
        End If

        Dim order As String = "a.AcTitle"
        Select Case Setting("DailySale_ListOrder")
            Case "CODE" : order = "a.ID"
            Case "BALANCE" : order = "PrevBalance DESC"
        End Select
        If listType = "SaleCustomerwise1" Then order = "a.City, " & order

        Dim sql As String =
            "WITH s AS (SELECT sd.CustomerID AS AccID, SUM(sd.TotlaAmount + COALESCE(sd.smarketfee,0)) AS SaleAmount, SUM(sd.CommAmount) AS Comm, " &
            "STRING_AGG(CONVERT(NVarChar(MAX), CONCAT(p.pTitle, ' ', CAST(sd.Qty AS int), '/', CAST(sd.Rate AS int))), N'، ') AS SaleDescription " &
            "FROM tblsaledetails sd INNER JOIN tblSalePurchaseTran t ON t.ID = sd.sKey LEFT JOIN tblproducts p ON p.ID = t.iID " &
            "WHERE COALESCE(sd.IsDeleted,0)=0 AND COALESCE(t.IsDeleted,0)=0 AND t.SaleStatus='YES' AND t.eDate=@1 GROUP BY sd.CustomerID), " &
            "b AS (SELECT AccID, SUM(CASE WHEN eDate<@1 THEN Credit - Debit ELSE 0 END) AS PrevBalance, SUM(Credit - Debit) AS cBalance, " &
            "SUM(CASE WHEN eDate=@1 AND Debit>0 AND Type<>@2 THEN Debit ELSE 0 END) AS RecivedAmount " &
            "FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@1 GROUP BY AccID), " &
            "lr AS (SELECT AccID, MAX(eDate) AS LastDate FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@1 AND Debit>0 AND Type<>@2 GROUP BY AccID), " &
            "lra AS (SELECT t.AccID, SUM(t.Debit) AS LastRecivedAmount, FORMAT(l.LastDate, 'yyyy-MM-dd') AS LastRecivedDate FROM tblTransactionAC t " &
            "INNER JOIN lr l ON l.AccID = t.AccID AND t.eDate = l.LastDate WHERE COALESCE(t.IsDeleted,0)=0 AND t.Debit>0 AND t.Type<>@2 GROUP BY t.AccID, l.LastDate) " &
            "SELECT a.ID AS AccID, a.AcTitle, a.Address, a.City, COALESCE(NULLIF(a.MobileNo,''), a.PhoneNo) AS MobileNo, a.Type2, " &
            "COALESCE(b.PrevBalance,0) AS PrevBalance, s.SaleDescription, COALESCE(s.SaleAmount,0) AS SaleAmount, COALESCE(s.Comm,0) AS Comm, " &
            "COALESCE(b.cBalance,0) AS cBalance, COALESCE(b.RecivedAmount,0) AS RecivedAmount, COALESCE(lra.LastRecivedAmount,0) AS LastRecivedAmount, lra.LastRecivedDate " &
            "FROM tblaccounts a LEFT JOIN s ON s.AccID = a.ID LEFT JOIN b ON b.AccID = a.ID LEFT JOIN lra ON lra.AccID = a.ID " &
            "WHERE " & where & " ORDER BY " & order
        result.AgraiList = Query(sql, values.ToArray())
        Return result
    End Function

    ''' <summary>
    ''' The agrai print data for the working date, with the list chosen by the options
    ''' frm_rpt_DailySaleSummary saves (DailySale_ListType, DailySale_City_Name,
    ''' DailySale_ItemCityGroupList, custom_group_list/custom_group_name, DailySale_ListOrder,
    ''' DailySale_ItemMarkedList), plus the day's Recived and NetSaleAmount (cash sale).
    ''' </summary>
    Public Function AghraiReportData() As helper.common.Common.fvMarketDailyReportData
        Dim listType As String = "SaleCustomerwise"
        If Setting("DailySale_ListType") = "CITY" Then
            listType = "SaleCitywise"
        ElseIf Val(Setting("DailySale_ItemCityGroupList")) = 1 Then
            listType = "SaleCustomerwise1"
        End If
        Dim result As helper.common.Common.fvMarketDailyReportData = AccountListDailySaleSummary(working_date, listType, Val(Setting("custom_group_list")) = 1, Setting("custom_group_name"), Setting("DailySale_City_Name"), True)
        result.ref = _db.CurrentWorkingDataset.ref
        result.Recived = Sum(RecivedTable(working_date), "Amount")
        result.NetSaleAmount = FirstValue(SaleTotals(working_date), "NetSaleAmount")
        Return result
    End Function
#End Region

#Region "Daily report"
    Private Function SaleTotals(ByVal eDate As String) As DataTable
        Return Query("SELECT SUM(netSaleAmount) AS NetSaleAmount, SUM(NetSaleComm) AS NetSaleCommAmount, SUM(creditSaleAmount) AS SaleAmount, SUM(creditSaleComm) AS SaleCommAmount " &
                     "FROM tblSalePurchaseTran WHERE SaleStatus='YES' AND COALESCE(IsDeleted,0)=0 AND eDate=@1", eDate)
    End Function

    Private Const AccountColumns As String = "a.AcTitle, a.Address, a.City, a.MobileNo, a.Type"

    ''' <summary>
    ''' The day's receipts per account: jama on party accounts from receipts, bakri and money taken on
    ''' a sale. Columns AccID, AcTitle, Address, City, MobileNo, Type, Amount.
    ''' </summary>
    Private Function RecivedTable(ByVal eDate As String) As DataTable
        Return Query("SELECT t.AccID, " & AccountColumns & ", SUM(t.Debit) AS Amount FROM tblTransactionAC t LEFT JOIN tblaccounts a ON a.ID = t.AccID " &
                     "WHERE COALESCE(t.IsDeleted,0)=0 AND t.eDate=@1 AND t.Debit>0 AND t.Type IN (N'وصولی', N'بکری', N'فروخت') " &
                     "AND t.AccID NOT IN " & AccountsOf("Cash Bank CommonFix") & " GROUP BY t.AccID, " & AccountColumns & " ORDER BY a.AcTitle", eDate)
    End Function

    ''' <summary>
    ''' The bill lists of the daily report: every bill of the day with amountColumn not 0. Columns
    ''' AccID, AcTitle, Address, City, MobileNo, Type, BillDetail, BillNo, Amount.
    ''' </summary>
    Private Function BillList(ByVal bills As DataTable, ByVal amountColumn As String) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("AccID", GetType(Long))
        For Each c As String In {"AcTitle", "Address", "City", "MobileNo", "Type", "BillDetail"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("BillNo", GetType(Long))
        dt.Columns.Add("Amount", GetType(Double))
        For Each r As DataRow In bills.Rows
            Dim amount As Double = Val(r(amountColumn).ToString())
            If amount <> 0 Then
                dt.Rows.Add(r("AccID"), r("AcTitle"), r("Address"), r("City"), r("MobileNo"), r("Type"), r("BillDetail"), r("BillNo"), amount)
            End If
        Next
        Return dt
    End Function

    ''' <summary>
    ''' Everything the daily report (frm_rpt_DailyReport) shows for one day ("yyyy-MM-dd"): sale
    ''' totals (cash = buyer 10001, credit = the rest), today's agrai (TotalMarket, what credit buyers
    ''' were charged) and the agrai brought forward (TotalMarketLast), the day's bill totals (bAmt for
    ''' sellers, bNetAmt for the cash seller) with commission, return, rate difference, rent, cash paid
    ''' on the spot and the four expenses with their captions, receipts, payments, expenses, cash in
    ''' hand at the end of the day and of the day before, and its drill-down lists.
    ''' </summary>
    Public Function ObjectForOnlineApplication(ByVal eDate As String) As helper.common.Common.fvMarketDailyReportData
        Dim d As Date = Convert.ToDateTime(eDate).Date
        Dim reportDay As String = DayText(d)
        Dim result As New helper.common.Common.fvMarketDailyReportData
        result.edate = reportDay
        result.SaleCommText = Setting("SalecommText")

        Dim sales As DataTable = SaleTotals(reportDay)
        result.NetSaleAmount = FirstValue(sales, "NetSaleAmount")
        result.NetSaleCommAmount = FirstValue(sales, "NetSaleCommAmount")
        result.SaleAmount = FirstValue(sales, "SaleAmount")
        result.SaleCommAmount = FirstValue(sales, "SaleCommAmount")
        result.TotalMarket = FirstValue(Query("SELECT SUM(sd.TotlaAmount + COALESCE(sd.smarketfee,0)) AS Amount FROM tblsaledetails sd INNER JOIN tblSalePurchaseTran t ON t.ID = sd.sKey " &
                                              "WHERE COALESCE(sd.IsDeleted,0)=0 AND COALESCE(t.IsDeleted,0)=0 AND t.SaleStatus='YES' AND t.eDate=@1 AND sd.CustomerID<>@2", reportDay, CashAccount), "Amount")
        result.TotalMarketLast = FirstValue(Query("SELECT SUM(t.Credit - t.Debit) AS Amount FROM tblTransactionAC t INNER JOIN tblaccounts a ON a.ID = t.AccID " &
                                                  "WHERE COALESCE(t.IsDeleted,0)=0 AND t.eDate<@1 AND " & BuyerFilter, reportDay), "Amount")

        ' The reportDay's bills.
        Dim bills As DataTable = Query(
            "SELECT t.vID AS AccID, " & AccountColumns & ", d.BillDetail, t.ID AS BillNo, " &
            "CASE WHEN t.vID=@2 THEN 0 ELSE t.PurchaseAmount END AS Amount, CASE WHEN t.vID=@2 THEN t.PurchaseAmount ELSE 0 END AS NetAmount, " &
            "t.PurchaseCommAmount, t.PurchaseCommAmount_r, t.AmountDefrenceSale_Purchase, t.PayAmount, " &
            "e.VehicleRent, e.NetPayAmount, e.AccountantFee, e.TelePhonePostExpence, e.LabourExpence, e.MicsExpense " &
            "FROM tblSalePurchaseTran t LEFT JOIN tblaccounts a ON a.ID = t.vID " &
            "LEFT JOIN tblpurchaseexpence e ON e.PurchaseID = t.ID AND COALESCE(e.IsDeleted,0)=0 " &
            "LEFT JOIN (SELECT pd.pKey, STRING_AGG(CONVERT(NVarChar(MAX), CONCAT(p.pTitle, ' ', CAST(pd.Qty AS int), '/', CAST(pd.Rate AS int))), N'، ') AS BillDetail " &
            "FROM tblpurchasedetails pd LEFT JOIN tblproducts p ON p.ID = pd.ItemID WHERE COALESCE(pd.IsDeleted,0)=0 GROUP BY pd.pKey) d ON d.pKey = t.ID " &
            "WHERE t.PurchaseStatus='YES' AND COALESCE(t.IsDeleted,0)=0 AND t.eDate=@1 ORDER BY t.ID", reportDay, CashAccount)
        result.bAmt = Sum(bills, "Amount")
        result.bNetAmt = Sum(bills, "NetAmount")
        result.bCommAmt = Sum(bills, "PurchaseCommAmount")
        result.bCommReAmt = Sum(bills, "PurchaseCommAmount_r")
        result.bDeffAmt = Sum(bills, "AmountDefrenceSale_Purchase")
        result.bRentAmt = Sum(bills, "VehicleRent")
        result.bPayAmt = Sum(bills, "NetPayAmount")
        result.bEx1 = Setting("Bill_Expence_1_Caption")
        result.bEx2 = Setting("Bill_Expence_2_Caption")
        result.bEx3 = Setting("Bill_Expence_3_Caption")
        result.bEx4 = Setting("Bill_Expence_4_Caption")
        result.bEx1Amt = Sum(bills, "AccountantFee")
        result.bEx2Amt = Sum(bills, "TelePhonePostExpence")
        result.bEx3Amt = Sum(bills, "LabourExpence")
        result.bEx4Amt = Sum(bills, "MicsExpense")
        result.PuCommList = BillList(bills, "PurchaseCommAmount")
        result.PuRentList = BillList(bills, "VehicleRent")
        result.PuRateDefList = BillList(bills, "AmountDefrenceSale_Purchase")
        result.PuEx1List = BillList(bills, "AccountantFee")
        result.PuEx2List = BillList(bills, "TelePhonePostExpence")
        result.PuEx3List = BillList(bills, "LabourExpence")
        result.PuEx4List = BillList(bills, "MicsExpense")

        ' Cash book.
        result.RecivedList = RecivedTable(reportDay)
        result.Recived = Sum(result.RecivedList, "Amount")
        result.PaymentsList = Query(
            "SELECT x.AccID, " & AccountColumns & ", SUM(x.Amount) AS Amount FROM (" &
            "SELECT t.AccID, t.Credit AS Amount FROM tblTransactionAC t WHERE COALESCE(t.IsDeleted,0)=0 AND t.eDate=@1 AND t.Credit>0 AND t.Type=N'ادائیگی' " &
            "AND t.AccID NOT IN " & AccountsOf("Cash Bank CommonFix") & " " &
            "UNION ALL SELECT vID, PayAmount FROM tblSalePurchaseTran WHERE PurchaseStatus='YES' AND COALESCE(IsDeleted,0)=0 AND eDate=@1 AND PayAmount>0" &
            ") x LEFT JOIN tblaccounts a ON a.ID = x.AccID GROUP BY x.AccID, " & AccountColumns & " ORDER BY a.AcTitle", reportDay)
        result.Payments = Sum(result.PaymentsList, "Amount")
        result.ExpenceList = Query(
            "SELECT t.AccID, a.AcTitle, t.PayDesc, t.Debit + t.Credit AS Amount FROM tblTransactionAC t LEFT JOIN tblaccounts a ON a.ID = t.AccID " &
            "WHERE COALESCE(t.IsDeleted,0)=0 AND t.eDate=@1 AND t.Type IN (N'اخراجات', N'تنخواہ') AND t.AccID IN " & AccountsOf("Expense Payroll") & " ORDER BY t.ID", reportDay)
        result.Expenses = Sum(result.ExpenceList, "Amount")
        Dim cash As DataTable = Query(
            "SELECT SUM(Debit - Credit) AS CashInHand, SUM(CASE WHEN eDate<@1 THEN Debit - Credit ELSE 0 END) AS CashInHandLastDay FROM tblTransactionAC " &
            "WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@1 AND AccID IN " & AccountsOf("Cash"), reportDay)
        result.CashInHand = FirstValue(cash, "CashInHand")
        result.CashInHandLastDay = FirstValue(cash, "CashInHandLastDay")
        result.CashAccountList = Query(
            "SELECT a.ID AS AccID, a.AcTitle, COALESCE(SUM(t.Debit - t.Credit),0) AS Balance FROM tblaccounts a " &
            "LEFT JOIN tblTransactionAC t ON t.AccID = a.ID AND COALESCE(t.IsDeleted,0)=0 AND t.eDate<=@1 " &
            "WHERE a.ID IN " & AccountsOf("Cash Bank") & " GROUP BY a.ID, a.AcTitle ORDER BY a.ID", reportDay)

        ' Accounts.
        result.CreditAccountList = Query(
            "SELECT a.ID AS AccID, " & AccountColumns & ", b.Amount FROM tblaccounts a INNER JOIN " &
            "(SELECT AccID, SUM(Credit) - SUM(Debit) AS Amount FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@1 GROUP BY AccID) b ON b.AccID = a.ID " &
            "WHERE b.Amount > 0 AND a.ID IN " & AccountsOf("Payable") & " ORDER BY a.AcTitle", reportDay)
        result.AccountsDrCrList = Query(
            "SELECT a.Type AS AccountType, SUM(CASE WHEN b.Balance > 0 THEN b.Balance ELSE 0 END) AS Payable, SUM(CASE WHEN b.Balance < 0 THEN -b.Balance ELSE 0 END) AS Receivable " &
            "FROM tblaccounts a INNER JOIN (SELECT AccID, SUM(Debit) - SUM(Credit) AS Balance FROM tblTransactionAC WHERE COALESCE(IsDeleted,0)=0 AND eDate<=@1 GROUP BY AccID) b ON b.AccID = a.ID " &
            "WHERE a.ID NOT IN " & AccountsOf("Cash Bank CommonFix") & " GROUP BY a.Type ORDER BY a.Type", reportDay)
        Dim agrai As New DataView(AccountListDailySaleSummary(reportDay, "SaleCustomerwise", False, Nothing, Nothing, False).AgraiList)
        agrai.RowFilter = "SaleAmount > 0"
        result.AgraiList = agrai.ToTable()
        result.NotProperRecoveryList = NotProperRecovery(d.AddDays(-30), d, False)
        result.ActiveAccountList = ActiveAccounts(d.AddDays(-30), d)

        ' The reportDay's cash sale, promises and user activity.
        result.TodayNetSaleList = Query(
            "SELECT t.iID, CONCAT(p.pTitle, ' ', p.Packing) AS Item, CASE WHEN p.SAmountType=3 THEN N'کلو' ELSE N'تعداد' END AS QtyTitle, sd.Qty, sd.Rate, sd.CommAmount, sd.TotlaAmount " &
            "FROM tblsaledetails sd INNER JOIN tblSalePurchaseTran t ON t.ID = sd.sKey LEFT JOIN tblproducts p ON p.ID = t.iID " &
            "WHERE COALESCE(sd.IsDeleted,0)=0 AND COALESCE(t.IsDeleted,0)=0 AND t.SaleStatus='YES' AND t.eDate=@1 AND sd.CustomerID=@2 ORDER BY t.ID", reportDay, CashAccount)
        ' The report filters these on rDate = working date, so that reportDay's promises are read too.
        result.PaymentReminder = Query(
            "SELECT r.AccID, a.AcTitle, a.PhoneNo, a.MobileNo, a.Address, a.City, a.obalance, r.Comment, FORMAT(r.eDate, 'yyyy-MM-dd') AS rDate, r.Type, r.IsDeleted, r.id " &
            "FROM tblTaskReminders r LEFT JOIN tblaccounts a ON a.ID = r.AccID WHERE r.eDate=@1 OR r.eDate=@2 ORDER BY r.id", reportDay, working_date)
        result.UserActivityLog = Query(
            "SELECT FORMAT(l.eDate, 'dd/MM/yyyy') AS eDate, l.DocNo, l.Type, l.AccID, a.AcTitle, l.id, l.eID, l.UserId, l.IsDeleted, l.PayDesc, l.OldValue, l.NewValue, l.eTime, " &
            "CASE WHEN COALESCE(l.IsDeleted,0)=1 THEN N'ڈیلیٹ' ELSE N'تبدیل' END AS Action, u.name AS UserName " &
            "FROM tbltranlog l LEFT JOIN tblaccounts a ON a.ID = l.AccID LEFT JOIN users u ON u.id = l.UserId WHERE l.eDate=@1 ORDER BY l.id", reportDay)
        Return result
    End Function
#End Region
End Module
