' Shared settings and account-lookup helpers for a ledger program that show accounts in C1
' FlexGrid grids. AccountListType turns a list-type name into a DataView RowFilter expression, and
' each loader applies it after querying, so one name decides which accounts a grid may show or
' accept. The TextBoxAccount* routines check the ID typed into column 0 of a grid's current row,
' then fill in its title and, on request, its balance. AccountSearchDilogDataLoad fills a whole
' search grid and keeps ArraySearchBoxAccountList in step with it. Balances computed here are
' total debit minus total credit.
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid.Classic

Module Module1
    Public dsTextBoxAccount, dsTransaction, dsAccountList As DataSet
    ''' <summary>
    ''' Filled by AccountSearchDilogDataLoad in the same order as the search grid, so element i
    ''' describes grid row i + 1.
    ''' </summary>
    Public ArraySearchBoxAccountList() As StructureAccount
    Public TotalAmountMun As Double = 40 'Munshiana Percentage
    Public SalecommText As String = "نگیانہ"
    Public DBconn As SqlConnection

    Public PurchaseExpenceType1 As String = "منشیانہ"
    Public PurchaseExpenceType2 As String = "ڈاک ٹیلفون"
    Public PurchaseExpenceType3 As String = "مزدوری ومارکیٹ"
    Public PurchaseExpenceType4 As String = "دیگر خرچ"
    Public PurchaseExpenceTypeAcc1 As Double
    Public PurchaseExpenceTypeAcc2 As Double
    Public PurchaseExpenceTypeAcc3 As Double
    Public PurchaseExpenceTypeAcc4 As Double
    Public SetAutoVenderInformationAfterSaveBill As Boolean = False
    Public AfterSave_SaleVenderID As String = Nothing
    Public AfterSave_SaleVenderName As String = Nothing
    Public AfterSave_VehicleNumber As String = Nothing
    Public public_l_charges As Boolean = False
    Public public_m_charges As Boolean = False
    Public public_D_charges As Integer = 0
    '0 = no charges
    ' 1 = pro rata charges
    ' 2 = full month charges

    Public gPurchaseCommType As String = "asVender"
    Public pCeiling As Integer = 0
    Public pRound As Integer = 0
    Public AfterSave_SaleItemID As String = Nothing
    Public AfterSave_SaleItemName As String = Nothing
    Public AfterSave_PurchaseBillCheck As Boolean = False
    Public Sale_Time_Market_fee As Boolean = False
    Public sCeiling As Integer = 0
    Public sRound As Integer = 0
    Public PurchaseBillPrint As String = Nothing
    Public Default_Show_Sale_or_Purchase As String = "Sale"
    Public SaleFormConfirmGroup_Qty As Boolean = True

    Public RecoverySheetType As Integer = 1
    Public public_customer_group_list As Boolean = False
    Public SaleCitywies_CityName As String = Nothing
    Public SaleAsSupply As Boolean = True
    Public SaleAsSupplyGroupName As String = Nothing
    ''' <summary>
    ''' One account row as shown in the search grid; every field except ID is held as text, and
    ''' cBalance is left empty when balances are not loaded.
    ''' </summary>
    Public Structure StructureAccount
        Dim ID As Integer
        Dim acTitle As String
        Dim Address As String
        Dim phone As String
        Dim city As String
        Dim Type As String
        Dim cBalance As String
        Dim Type1 As String
    End Structure
    ''' <summary>
    ''' Returns a RowFilter expression for the named list; an unknown name yields an empty string,
    ''' which leaves the DataView unfiltered. The names are compared exactly, so case matters. "All"
    ''' covers the 10000–10099, 20000–29999, 30000–39999 and 50000–59999 ID ranges and leaves out
    ''' 40000–49999.
    ''' </summary>
    Private Function AccountListType(ByVal listtype As String) As String
        AccountListType = ""
        If listtype = "Cash" Then
            AccountListType = "id >=10000 and id <=10099"
        End If
        If listtype = "DrCr" Then
            AccountListType = "(id >=20000 and id <=29999) or (id >=50000 and id<=59999)"
        End If
        If listtype = "CashDr" Then
            AccountListType = "id >=10000 and id <=10099 or (id >=20000 and id <=29999)"
        End If
        If listtype = "CashDrCr" Then
            AccountListType = "(id >=10000 and id <=10099) or (id >=20000 and id <=29999) or (id >=50000 and id<=59999)"
        End If
        If listtype = "All" Then
            AccountListType = "(id >=10000 and id <=10099) or (id >=20000 and id <=29999) or (id >=30000 and id <=39999) or(id >=50000 and id<=59999)"
        End If

        If listtype = "Exp" Then
            AccountListType = "(id >=30000 and id <=39999)"
        End If
        If listtype = "SaleCustomerwise" Then
            AccountListType = "Type='خرید کنندہ' or (Type ='فروخت کنندہ' and Type1=1 )"

        End If
        ' Same filter as "SaleCustomerwise"; the search dialog tells the two apart only by sorting
        ' this one by city and title.
        If listtype = "SaleCustomerwise1" Then
            AccountListType = "Type='خرید کنندہ' or (Type ='فروخت کنندہ' and Type1=1 )"

        End If

        If listtype = "SaleCitywise" Then
            ' Single quotes in the city name are doubled so the name stays inside its quoted
            ' literal in the filter expression, e.g. O'Hara becomes O''Hara.
            AccountListType = "(Type='خرید کنندہ' and city='" + Replace(SaleCitywies_CityName, "'", "''") + "') or (Type ='فروخت کنندہ' and Type1=1 and  city='" + Replace(SaleCitywies_CityName, "'", "''") + "')"

        End If
    End Function

    ''' <summary>
    ''' Checks the account ID in column 0 of the grid's current row against the given list. A match
    ''' overwrites columns 0 and 1 with the stored ID and title, and a miss clears them. With oType
    ''' = 1 it also writes a labelled balance to column 2 and the bare number to column 5. A
    ''' negative oType uses a lighter query that returns only ID and title.
    ''' </summary>
    Public Sub TextBoxAccountDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer)
        Dim dv As New DataView
        dv = _db.SQLtoDataView("SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(tblTransactionAC.Debit)-Sum(tblTransactionAC.Credit) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID", Nothing)
        ' Val turns the cell text into a number before it goes into the SQL, so non-numeric input
        ' becomes 0 and only the leading digits of text like "123abc" are used.
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"

        If oType <= -1 Then
            sql = "SELECT tblAccounts.ID, tblAccounts.AcTitle FROM tblAccounts where tblAccounts.ID =" & Val(ax(ax.Row, 0))
        End If
        dv = _db.SQLtoDataView(sql, Nothing)
        dv.Sort = "ID"
        ' The filter is applied after the single-account query, so an ID that exists but lies
        ' outside the requested list leaves no rows and is rejected below.
        dv.RowFilter = AccountListType(ListType)
        Dim i As Integer = dv.Find(ax(ax.Row, 0))
        Dim cnt As Integer = dv.Count
        ' When nothing is left, the typed ID and title are cleared; the balance cell is cleared as
        ' well for positive oType.
        If cnt <= 0 Then
            ax(ax.Row, 0) = Nothing
            ax(ax.Row, 1) = Nothing
            If oType > 0 Then
                ax(ax.Row, 2) = Nothing
            End If
            Exit Sub
        End If
        ax(ax.Row, 0) = dv(i).Item("ID").ToString
        ax(ax.Row, 1) = dv(i).Item("AcTitle").ToString

        If oType = 1 Then
            Dim balance As Double = IIf(IsDBNull(dv(i).Item("cBalance")), Nothing, dv(i).Item("cBalance").ToString())
            ' Non-negative balances get one prefix and negative ones the other, and the sign stays
            ' in the number: debits 500 and credits 200 give the first prefix with 300, while
            ' debits 100 and credits 250 give the second with -150.
            ax(ax.Row, 2) = IIf(balance >= 0, "جمع" & balance, "بنام" & balance)
            ax(ax.Row, 5) = balance
        End If
    End Sub
    ''' <summary>
    ''' Truncates amount toward zero and then moves it to a multiple of number. The sign of number
    ''' picks the direction, and the type argument is replaced by that choice. For 137.9 with -10,
    ''' Fix gives 137 and 137 Mod 10 = 7, so the result is 130. With 10 it is 137 + 10 - 7 = 140. An
    ''' exact multiple such as 130 is returned unchanged either way.
    ''' </summary>
    Function roundUpDown(ByVal amount As Double, ByVal number As Integer, ByVal type As Boolean) As Double
        amount = Fix(amount)
        If number < 0 Then
            type = True
            number = Math.Abs(number)
        Else
            type = False
        End If
        If type = True Then
            amount = amount - IIf((amount Mod number) <> 0, (amount Mod number), 0)
        Else
            amount += IIf((amount Mod number) <> 0, number, 0) - (amount Mod number)
        End If
        Return amount
    End Function

    ''' <summary>
    ''' Rounds the truncated amount to the nearest multiple of number, with exact halves going up:
    ''' with 10, 137 becomes 140, 134 becomes 130 and 135 becomes 140. After rounding up, Mod is 0,
    ''' so the second test subtracts nothing. For negative amounts VB's Mod keeps the minus sign, so
    ''' -137 gives -7 and becomes -130, toward zero.
    ''' </summary>
    Function roundUpDown(ByVal amount As Double, ByVal number As Integer) As Double 'Rounf up number fraction rules are applied here .
        amount = Fix(amount)
        If (amount Mod number) >= (number / 2) Then

            amount = amount + (number - (amount Mod number))

        End If
        If (amount Mod number) < (number / 2) Then

            amount = amount - (amount Mod number)

        End If
        Return amount
    End Function
    ''' <summary>
    ''' Picks one of five report names (purchase_bill through purchase_bill_4) from the
    ''' PurchaseBillPrint setting. Any other setting, including Nothing, returns the Report1
    ''' argument unchanged.
    ''' </summary>
    Public Function PurchaseBillPrintSelection(ByVal Report1)
        If PurchaseBillPrint = "نمبر ایک" Then
            Report1 = rpt_loader("purchase_bill")
        End If
        If PurchaseBillPrint = "نمبر دو" Then
            Report1 = rpt_loader("purchase_bill_1")
        End If
        If PurchaseBillPrint = "نمبر تین" Then
            Report1 = rpt_loader("purchase_bill_2")
        End If
        If PurchaseBillPrint = "نمبر چار" Then
            Report1 = rpt_loader("purchase_bill_3")
        End If
        If PurchaseBillPrint = "نمبر پانچ" Then
            Report1 = rpt_loader("purchase_bill_4")
        End If
        Return Report1
    End Function
    ''' <summary>
    ''' Sums the values of a particular column
    ''' </summary>
Public Function SumColumn(ByVal dgv As System.Windows.Forms.DataGridView, _
                              ByVal columnIndex As Byte) As Double

        ' Skips the grid's new-row placeholder and any cell that is blank or not a number.
        Dim total As Double = 0.0

        ' Any exception while reading cells discards the partial total and returns 0.
        Try

            For Each dr As DataGridViewRow In dgv.Rows
                If Not dr.IsNewRow AndAlso IsNumeric(dr.Cells(columnIndex).Value) Then
                    total += CDbl(dr.Cells(columnIndex).Value)
                End If
            Next

            Return total

        Catch ex As Exception
            Return 0.0
        End Try

    End Function
    ''' <summary>
    ''' Same validation as the three-argument overload, but the full balance query always runs. Any
    ''' positive oType fills columns 2 and 5, and also writes the balance to the given Label with
    ''' the word after the number instead of before it.
    ''' </summary>
    Public Sub TextBoxAccountDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer, ByVal label As Label)
        Dim dv As New DataView
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"


        dv = _db.SQLtoDataView(sql, Nothing)
        dv.Sort = "ID"
        dv.RowFilter = AccountListType(ListType)
        Dim i As Integer = dv.Find(ax(ax.Row, 0))
        Dim cnt As Integer = dv.Count
        If cnt <= 0 Then
            ax(ax.Row, 0) = Nothing
            ax(ax.Row, 1) = Nothing
            If oType > 0 Then
                ax(ax.Row, 2) = Nothing
            End If
            Exit Sub
        End If
        ax(ax.Row, 0) = dv(i).Item("ID").ToString
        ax(ax.Row, 1) = dv(i).Item("AcTitle").ToString

        If oType > 0 Then
            If Not IsDBNull(dv(i).Item("cBalance").ToString) Then
                ax(ax.Row, 2) = IIf(CDbl(dv(i).Item("cBalance").ToString) >= 0, "جمع" + dv(i).Item("cBalance").ToString, _
                                    "بنام" + dv(i).Item("cBalance").ToString)
                ax(ax.Row, 5) = dv(i).Item("cBalance").ToString


            End If
            label.Text = IIf(CDbl(dv(i).Item("cBalance").ToString) >= 0, dv(i).Item("cBalance").ToString + " جمع", dv(i).Item("cBalance").ToString + " بنام")

        End If

    End Sub


    ''' <summary>
    ''' Same lookup and grid updates as the three-argument TextBoxAccountDataLoad, including the
    ''' lighter ID-and-title query for negative oType.
    ''' </summary>
    Public Sub TextBoxAccountData(ByVal ax As C1FlexGridClassic, ByVal ListType As String, ByVal oType As Integer)
        Dim dv As New DataView
        Dim sql As String = "SELECT tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, Sum(IsNULL(tblTransactionAC.Debit,0))-Sum(IsNULL(tblTransactionAC.Credit,0)) AS cBalance, tblAccounts.Type1 FROM tblAccounts LEFT JOIN tblTransactionAC ON tblAccounts.ID = tblTransactionAC.AccID where  tblAccounts.ID =" & Val(ax(ax.Row, 0)) & " GROUP BY tblAccounts.ID, tblAccounts.AcTitle, tblAccounts.Type, tblAccounts.City, tblAccounts.Address, tblAccounts.Type1 ORDER BY tblAccounts.ID"

        If oType <= -1 Then
            sql = "SELECT tblAccounts.ID, tblAccounts.AcTitle FROM tblAccounts where tblAccounts.ID =" & Val(ax(ax.Row, 0))
        End If
        dv = _db.SQLtoDataView(sql, Nothing)
        dv.Sort = "ID"
        dv.RowFilter = AccountListType(ListType)
        Dim i As Integer = dv.Find(ax(ax.Row, 0))
        Dim cnt As Integer = dv.Count
        If cnt <= 0 Then
            ax(ax.Row, 0) = Nothing
            ax(ax.Row, 1) = Nothing
            If oType > 0 Then
                ax(ax.Row, 2) = Nothing
            End If
            Exit Sub
        End If
        ax(ax.Row, 0) = dv(i).Item("ID").ToString
        ax(ax.Row, 1) = dv(i).Item("AcTitle").ToString

        If oType = 1 Then
            Dim balance As Double = IIf(IsDBNull(dv(i).Item("cBalance")), Nothing, dv(i).Item("cBalance").ToString())
            ax(ax.Row, 2) = IIf(balance >= 0, "جمع" & balance, "بنام" & balance)
            ax(ax.Row, 5) = balance
        End If

    End Sub

    ''' <summary>
    ''' Loads every row of qryaccounts, sorts and filters it by list type, and writes one grid row
    ''' per account starting at row 1, leaving row 0 untouched. For the three sale list types,
    ''' column 4 is a tick that is set when Type2 is 1.
    ''' </summary>
    Public Sub AccountSearchDilogDataLoad(ByVal ax As C1FlexGridClassic, ByVal ListType As String)
        Dim dv As New DataView
        dv = _db.SQLtoDataView("SELECT * FROM qryaccounts", Nothing)
        If ListType = "SaleCustomerwise1" Then
            dv.Sort = "City, AcTitle ASC"
        Else
            dv.Sort = "ID"
        End If

        dv.RowFilter = AccountListType(ListType)
        Dim cnt As Integer = dv.Count
        ' Sizing the grid to cnt + 1 rows removes rows left over from an earlier, longer list.
        ax.Rows = cnt + 1
        Dim i As Integer
        ' With no matching accounts, cnt - 1 is -1 and VB creates an empty array, so the shared
        ' list becomes empty while the grid keeps only row 0.
        Dim tempAccount(cnt - 1) As StructureAccount
        For i = 0 To cnt - 1
            ax(i + 1, 0) = dv(i).Item("ID").ToString
            ax(i + 1, 1) = dv(i).Item("AcTitle").ToString
            ax(i + 1, 2) = dv(i).Item("City").ToString + " " + dv(i).Item("Type").ToString
            If ProgramWorkingType = "mgCS" Then
                ax(i + 1, 2) = dv(i).Item("City").ToString
            End If
            ' Above 30000 in _TotalRecordCount, the balance column and cBalance are left blank
            ' instead of filled from the query.
            If _TotalRecordCount <= 30000 Then
                ax(i + 1, 3) = dv(i).Item("cBalance").ToString
            Else
                ax(i + 1, 3) = ""
            End If

            If ListType = "SaleCustomerwise1" Or ListType = "SaleCustomerwise" Or ListType = "SaleCitywise" Then
                ax(i + 1, 4) = IIf(CDbl(dv(i).Item("Type2").ToString) = 1, True, False)
            End If

            tempAccount(i).ID = dv(i).Item("ID").ToString
            tempAccount(i).acTitle = dv(i).Item("acTitle").ToString
            tempAccount(i).Address = dv(i).Item("City").ToString + " " + dv(i).Item("Type").ToString
            If ProgramWorkingType = "mgCS" Then
                tempAccount(i).Address = dv(i).Item("City").ToString
            End If
            tempAccount(i).city = dv(i).Item("City").ToString
            tempAccount(i).Type = dv(i).Item("Type").ToString
            If _TotalRecordCount <= 30000 Then
                tempAccount(i).cBalance = dv(i).Item("cBalance").ToString
            Else
                tempAccount(i).cBalance = ""
            End If
            tempAccount(i).Type1 = dv(i).Item("Type1").ToString
        Next
        ArraySearchBoxAccountList = tempAccount
    End Sub
    ''' <summary>
    ''' Returns the title of the account whose ID matches Val(id), or Nothing when no account
    ''' matches; non-numeric input looks up ID 0.
    ''' </summary>
    Public Function getAccountTitle(ByVal id As String) As String
        getAccountTitle = Nothing
        Dim sql As String = "SELECT * FROM tblAccounts tblAccounts where tblAccounts.ID =" & Val(id) & ";"
        Dim dv As New DataView
        dv = _db.SQLtoDataView(sql, Nothing)
        If dv.Count > 0 Then
            getAccountTitle = dv(0).Item("AcTitle").ToString
        End If
    End Function
End Module
