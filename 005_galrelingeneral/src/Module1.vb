Imports CrystalDecisions.CrystalReports.Engine
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports galrelin.accounts

''' <summary>
''' Provides shared settings and account-lookup helpers for the forms. Module-level fields hold
''' configuration flags, expense-type captions and values carried over after a bill is saved, and
''' other code reads and writes them directly. The lookup routines take an account ID from the
''' current row of a C1 grid and query tblAccounts joined with tblTransactionAC for that account's
''' balance. They narrow the result with the row filter from AccountListType, then either fill the
''' row's title and balance cells or clear them. AccountSearchDilogDataLoad fills a whole search
''' grid and copies it into ArraySearchBoxAccountList, while the roundUpDown overloads, SumColumn
''' and PurchaseBillPrintSelection work on their own.
''' </summary>
Module Module1
    ''' <summary>
    ''' One search-list entry. Address holds city and type joined by a space (the city alone in mgCS
    ''' mode), and cBalance is the balance as text, or empty when the record count is over 30000.
    ''' </summary>
    Public Structure StructureAccount
        Public ID As Integer
        Public acTitle As String
        Public Address As String
        Public phone As String
        Public city As String
        Public Type As String
        Public cBalance As String
        Public Type1 As String
    End Structure
    ''' <summary>
    ''' Rebuilt by each AccountSearchDilogDataLoad call; element ii matches row ii+1 of the search
    ''' grid.
    ''' </summary>
    Public ArraySearchBoxAccountList() As StructureAccount
    Public dsTextBoxAccount As DataSet
    Public dsTransaction As DataSet
    Public WithEvents formAccountTran As frmAccountTran
    Public dsAccountList As DataSet
    Public DBconn As SqlClient.SqlConnection
    Public TotalAmountMun As Double = 40
    Public SalecommText As String = "نگیانہ"
    Public PurchaseExpenceType1 As String = "منشیانہ"
    Public PurchaseExpenceType2 As String = "ڈاک ٹیلفون"
    Public PurchaseExpenceType3 As String = "مزدوری ومارکیٹ"
    Public PurchaseExpenceType4 As String = "دیگر خرچ"
    Public PurchaseExpenceTypeAcc1 As Double = vbNullString
    Public PurchaseExpenceTypeAcc2 As Double = vbNullString
    Public PurchaseExpenceTypeAcc3 As Double = vbNullString
    Public PurchaseExpenceTypeAcc4 As Double = vbNullString

    Public SetAutoVenderInformationAfterSaveBill As Boolean = False
    Public AfterSave_SaleVenderID As String = Nothing
    Public AfterSave_SaleVenderName As String = Nothing
    Public AfterSave_VehicleNumber As String = Nothing
    Public public_l_charges As Boolean = False
    Public public_m_charges As Boolean = False
    Public public_D_charges As Integer = 0

    Public gPurchaseCommType As String = "asVender"
    Public pCeiling As Integer = 0
    Public pRound As Integer = 0

    Public AfterSave_SaleItemID As String = Nothing
    Public AfterSave_SaleItemName As String = Nothing
    Public AfterSave_PurchaseBillCheck As Boolean = False

    Public Sale_Time_Market_fee As Boolean = False  ' this remember to show pemenant 5% on Sale Day on Sale click 
    Public sCeiling As Integer = 0
    Public sRound As Integer = 0

    Public PurchaseBillPrint As String = Nothing ' Select 1 of 5 formats
    Public Default_Show_Sale_or_Purchase As String = "Sale"
    Public SaleFormConfirmGroup_Qty As Boolean = True

    Public RecoverySheetType As Integer = 1
    Public public_customer_group_list As Boolean = False
    ''' <summary>
    ''' Must be set before a SaleCitywise lookup, because AccountListType splices it into that
    ''' filter.
    ''' </summary>
    Public SaleCitywies_CityName As String = Nothing
    Public SaleAsSupply As Boolean = True
    Public SaleAsSupplyGroupName As String = Nothing

    ''' <summary>
    ''' Maps a list type to a DataView RowFilter expression. The filter works either on account ID
    ''' ranges (Cash 10000–10099, debit/credit 20000–29999 and 50000–59999, expense 30000–39999, All
    ''' their union) or on Type, Type1 and city. An unrecognised name returns an empty string, which
    ''' leaves the view unfiltered.
    ''' </summary>
    Private Function AccountListType(ByVal listtype As String) As String
        Dim s As String = ""
        If listtype = "Cash" Then s = "id >=10000 and id <=10099"
        If listtype = "DrCr" Then s = "(id >=20000 and id <=29999) or (id >=50000 and id<=59999)"
        If listtype = "CashDr" Then s = "id >=10000 and id <=10099 or (id >=20000 and id <=29999)"
        If listtype = "CashDrCr" Then s = "(id >=10000 and id <=10099) or (id >=20000 and id <=29999) or (id >=50000 and id<=59999)"
        If listtype = "All" Then s = "(id >=10000 and id <=10099) or (id >=20000 and id <=29999) or (id >=30000 and id <=39999) or(id >=50000 and id<=59999)"
        If listtype = "Exp" Then s = "(id >=30000 and id <=39999)"
        If listtype = "SaleCustomerwise" Then s = "Type='خرید کنندہ' or (Type ='فروخت کنندہ' and Type1=1 )"
        If listtype = "SaleCustomerwise1" Then s = "Type='خرید کنندہ' or (Type ='فروخت کنندہ' and Type1=1 )"
        If listtype = "SaleCitywise" Then s = "(Type='خرید کنندہ' and city='" & SaleCitywies_CityName & "') or (Type ='فروخت کنندہ' and Type1=1 and  city='" & SaleCitywies_CityName & "')"
        Return s
    End Function
    ''' <summary>
    ''' Validates the account ID typed into column 0 of the grid's current row. Val turns
    ''' non-numeric text into 0, the query returns at most that one account, and the list-type
    ''' filter then decides whether it is acceptable. A negative oType fetches only ID and title;
    ''' oType 1 also writes a labelled balance to column 2 and the raw balance to column 5.
    ''' </summary>
    Public Sub TextBoxAccountDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer)

        Dim _DataView As New DataView
        _DataView = _db.SQLtoDataView("SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(tblTransactionAC.Debit)-Sum(tblTransactionAC.Credit) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID")
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax.TextMatrix(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"
        ' An oType below zero skips the balance join entirely.
        If Not (oType > -1) Then
            sql = "SELECT tblAccounts.ID, tblAccounts.AcTitle FROM tblAccounts where tblAccounts.ID =" & Val(ax.TextMatrix(ax.Row, 0))
        End If
        _DataView = _db.SQLtoDataView(sql)
        ' Sorting by ID is required so that Find searches on that key.
        _DataView.Sort = "ID"
        _DataView.RowFilter = AccountListType(ListType)
        Dim i As Integer = _DataView.Find(ax.TextMatrix(ax.Row, 0))
        Dim recCount As Integer = _DataView.Count

        ' No row means the ID is unknown or outside the allowed range, so the typed cells are
        ' cleared; column 2 is cleared only when oType is positive.
        If (recCount < 1) Then
            ax.TextMatrix(ax.Row, 0) = Nothing
            ax.TextMatrix(ax.Row, 1) = Nothing
            If (oType > 0) Then ax.TextMatrix(ax.Row, 2) = Nothing
            Exit Sub
        End If
        ax.TextMatrix(ax.Row, 0) = _DataView.Item(i).Item("ID").ToString
        ax.TextMatrix(ax.Row, 1) = _DataView.Item(i).Item("AcTitle").ToString
        Dim cBalance As Double
        If oType = 1 Then
            ' DBNull becomes Nothing, which converts to 0 for a Double, so a missing balance shows
            ' as zero. A balance of -250 gets the second label; 0 or 300 gets the first.
            cBalance = IIf(IsDBNull(_DataView.Item(i).Item("cBalance")), Nothing, _DataView.Item(i).Item("cBalance").ToString)
            ax.TextMatrix(ax.Row, 2) = IIf(cBalance >= 0, "جمع" & cBalance, "بنام" & cBalance)
            ax.TextMatrix(ax.Row, 5) = cBalance
        End If
    End Sub
    ''' <summary>
    ''' Truncates amount, then rounds it to a multiple of number; the sign of number, not the type
    ''' argument, chooses the direction. With number -10, 1234.7 becomes 1234 and drops its
    ''' remainder 4, giving 1230. With number 10, 1234 gains 10-4 to give 1240, and an exact
    ''' multiple is left as it is.
    ''' </summary>
    Public Function roundUpDown(amount As Double, number As Integer, type As Boolean) As Double
        amount = Fix(amount)
        If number < 0 Then
            type = True
            number = Math.Abs(number)
        Else
            type = False
        End If

        If type Then
            amount -= IIf(Not amount Mod number = 0, amount Mod number, 0)
        Else
            amount += IIf(Not amount Mod number = 0, number, 0) - (amount Mod number)
        End If

        Return amount
    End Function
    ''' <summary>
    ''' Rounds the truncated amount to the nearest multiple of number, with halves going up. With
    ''' number 10, 1235 has remainder 5 and becomes 1240, while 1234 drops to 1230. The second test
    ''' runs after the first, but a value just rounded up has remainder 0 and is not changed again.
    ''' </summary>
    Public Function roundUpDown(amount As Double, number As Integer) As Double

        amount = Fix(amount)
        If (amount Mod number >= number / 2) Then
            amount += (number - (amount Mod number))
        End If
        If (amount Mod number < number / 2) Then
            amount -= (amount Mod number)
        End If
        Return amount

    End Function
    ''' <summary>
    ''' Picks the purchase bill report that matches the PurchaseBillPrint caption, one of five; if
    ''' the setting matches none, the passed-in Report1 is returned unchanged.
    ''' </summary>
    Public Function PurchaseBillPrintSelection(Report1)
        If PurchaseBillPrint = "نمبر ایک" Then Report1 = rpt_loader("purchase_bill")
        If PurchaseBillPrint = "نمبر دو" Then Report1 = rpt_loader("purchase_bill_1")
        If PurchaseBillPrint = "نمبر تین" Then Report1 = rpt_loader("purchase_bill_2")
        If PurchaseBillPrint = "نمبر چار" Then Report1 = rpt_loader("purchase_bill_3")
        If PurchaseBillPrint = "نمبر پانچ" Then Report1 = rpt_loader("purchase_bill_4")

        Return Report1
    End Function
    ''' <summary>
    ''' Adds up the numeric cells in one column, skipping the new-row placeholder and non-numeric
    ''' values; any exception makes the result 0 rather than a partial sum.
    ''' </summary>
    Function SumColumn(ByVal dgv As DataGridView, ByVal columnIndex As Byte) As Double
        Dim sum As Double = 0
        Try
            For Each dr As DataGridViewRow In dgv.Rows
                If dr.IsNewRow = False AndAlso IsNumeric(dr.Cells(columnIndex).Value) Then
                    sum += dr.Cells(columnIndex).Value
                End If
            Next
            Return sum
        Catch ex As Exception
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Does the same lookup as the three-argument overload, but always fetches the balance, writes
    ''' it to the grid for any positive oType, and also shows it with its label in the given Label.
    ''' </summary>
    Public Sub TextBoxAccountDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer, ByVal label As Label)

        Dim _DataView As New DataView
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax.TextMatrix(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"
        _DataView = _db.SQLtoDataView(sql)
        _DataView.Sort = "ID"
        _DataView.RowFilter = AccountListType(ListType)
        Dim i As Integer = _DataView.Find(ax.TextMatrix(ax.Row, 0))
        Dim recCount As Integer = _DataView.Count

        If (recCount < 1) Then
            ax.TextMatrix(ax.Row, 0) = Nothing
            ax.TextMatrix(ax.Row, 1) = Nothing
            If (oType > 0) Then ax.TextMatrix(ax.Row, 2) = Nothing
            Exit Sub
        End If
        ax.TextMatrix(ax.Row, 0) = _DataView.Item(i).Item("ID").ToString
        ax.TextMatrix(ax.Row, 1) = _DataView.Item(i).Item("AcTitle").ToString
        If oType > 0 Then
            Dim cBalance = _DataView.Item(i).Item("cBalance").ToString
            If Not IsDBNull(cBalance) Then
                ax.TextMatrix(ax.Row, 2) = IIf(cBalance >= 0, "جمع" & _DataView.Item(i).Item("cBalance").ToString, "بنام" & _DataView.Item(i).Item("cBalance").ToString)
                ax.TextMatrix(ax.Row, 5) = _DataView.Item(i).Item("cBalance").ToString
            End If
        End If
        ' Set whatever oType is, so the label shows the balance even when the grid balance cells
        ' are left alone.
        label.Text = IIf(_DataView.Item(i).Item("cBalance").ToString >= 0, _DataView.Item(i).Item("cBalance").ToString & " جمع", _DataView.Item(i).Item("cBalance").ToString & " بنام")
    End Sub

    ''' <summary>
    ''' Follows the same steps as the first TextBoxAccountDataLoad overload. A negative oType
    ''' fetches the title only, no matching row clears the cells, and oType 1 writes the labelled
    ''' balance to column 2 and the raw value to column 5.
    ''' </summary>
    Public Sub TextBoxAccountData(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer)
        Dim _DataView As New DataView
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax.TextMatrix(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"
        If Not (oType > -1) Then
            sql = "SELECT tblAccounts.ID, tblAccounts.AcTitle FROM tblAccounts where tblAccounts.ID =" & Val(ax.TextMatrix(ax.Row, 0))
        End If
        _DataView = _db.SQLtoDataView(sql)

        _DataView.Sort = "ID"
        _DataView.RowFilter = AccountListType(ListType)
        Dim i As Integer = _DataView.Find(ax.TextMatrix(ax.Row, 0))
        Dim recCount As Integer = _DataView.Count

        If (recCount < 1) Then
            ax.TextMatrix(ax.Row, 0) = Nothing
            ax.TextMatrix(ax.Row, 1) = Nothing
            If (oType > 0) Then ax.TextMatrix(ax.Row, 2) = Nothing
            Exit Sub
        End If
        ax.TextMatrix(ax.Row, 0) = _DataView.Item(i).Item("ID").ToString
        ax.TextMatrix(ax.Row, 1) = _DataView.Item(i).Item("AcTitle").ToString
        Dim cBalance As Double
        If oType = 1 Then
            cBalance = IIf(IsDBNull(_DataView.Item(i).Item("cBalance")), Nothing, _DataView.Item(i).Item("cBalance").ToString)
            ax.TextMatrix(ax.Row, 2) = IIf(cBalance >= 0, "جمع" & cBalance, "بنام" & cBalance)
            ax.TextMatrix(ax.Row, 5) = cBalance
        End If
    End Sub

    ''' <summary>
    ''' Fills the search grid with every account from qryaccounts that passes the list-type filter
    ''' and rebuilds ArraySearchBoxAccountList in the same order.
    ''' </summary>
    Public Sub AccountSearchDilogDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String)
        Dim _DataView As New DataView
        _DataView = _db.SQLtoDataView("SELECT * FROM qryaccounts")

        ' The SaleCustomerwise1 list is ordered by city and then title; every other list is
        ' ordered by ID.
        If ListType = "SaleCustomerwise1" Then
            _DataView.Sort = "City, AcTitle ASC"
        Else
            _DataView.Sort = "ID"
        End If

        _DataView.RowFilter = AccountListType(ListType)
        Dim recCount As Integer = _DataView.Count
        ' Row 0 stays as the header, so data goes to rows 1..recCount; with no matches the grid
        ' keeps just that row and the array is empty.
        ax.Rows = recCount + 1
        Dim ii As Integer
        Dim _Array(recCount - 1) As StructureAccount

        For ii = 0 To recCount - 1
            ax.TextMatrix(ii + 1, 0) = _DataView.Item(ii).Item("ID").ToString
            ax.TextMatrix(ii + 1, 1) = _DataView.Item(ii).Item("AcTitle").ToString
            ax.TextMatrix(ii + 1, 2) = _DataView.Item(ii).Item("City").ToString & " " & _DataView.Item(ii).Item("Type").ToString
            ' In mgCS mode column 2 shows the city alone instead of city plus type.
            If (ProgramWorkingType = "mgCS") Then ax.TextMatrix(ii + 1, 2) = _DataView.Item(ii).Item("City").ToString
            If _TotalRecordCount <= 30000 Then ax.TextMatrix(ii + 1, 3) = _DataView.Item(ii).Item("cBalance").ToString Else ax.TextMatrix(ii + 1, 3) = "" ' - to fast working on large database where network is slow
            ' For the customer list types, column 4 is true only when Type2 equals 1.
            If (ListType = "SaleCustomerwise1") Or (ListType = "SaleCustomerwise") Or (ListType = "SaleCitywise") Then ax.TextMatrix(ii + 1, 4) = IIf(_DataView.Item(ii).Item("Type2").ToString = 1, True, False)
            _Array(ii).ID = _DataView.Item(ii).Item("ID").ToString
            _Array(ii).acTitle = _DataView.Item(ii).Item("acTitle").ToString
            _Array(ii).Address = _DataView.Item(ii).Item("City").ToString & " " & _DataView.Item(ii).Item("Type").ToString
            If (ProgramWorkingType = "mgCS") Then _Array(ii).Address = _DataView.Item(ii).Item("City").ToString
            _Array(ii).city = _DataView.Item(ii).Item("City").ToString
            _Array(ii).Type = _DataView.Item(ii).Item("Type").ToString
            If _TotalRecordCount <= 30000 Then _Array(ii).cBalance = _DataView.Item(ii).Item("cBalance").ToString Else _Array(ii).cBalance = ""
            _Array(ii).Type1 = _DataView.Item(ii).Item("Type1").ToString
        Next ii
        ' Assigned only after the loop, so the shared array changes in one step.
        ArraySearchBoxAccountList = _Array
    End Sub
    ''' <summary>
    ''' Returns the title for the numeric value of id, or Nothing when no account has that ID.
    ''' </summary>
    Public Function getAccountTitle(id As String) As String
        Dim ret As String = Nothing

        Dim sql As String = "SELECT * FROM tblAccounts tblAccounts where tblAccounts.ID =" & Val(id) & ";"
        Dim _DataView As New DataView
        _DataView = _db.SQLtoDataView(sql)
        If _DataView.Count > 0 Then
            ret = _DataView.Item(0).Item("AcTitle").ToString
        End If
        Return ret
    End Function
End Module
