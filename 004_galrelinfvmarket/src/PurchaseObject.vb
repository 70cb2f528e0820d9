''' <summary>
''' Holds one purchase bill as plain data: vendor and vehicle details, money totals as whole-number
''' Integers, total quantity as a Double, nested commission and expense records, and a list of line
''' items. The constructor sets every string to empty, every number to zero, and creates fresh
''' nested objects and an empty row list, so callers can read fields or append rows without null
''' checks. Nothing here calculates anything; totals such as FinalAmount or SaleDifference hold
''' whatever the filling code assigns.
''' </summary>
Public Class PurchaseObject
    Public Sub New()
        VendorId = ""
        VendorName = ""
        NetSaleVenderName = ""
        Note = ""
        VehicleNumber = ""
        VehicleRent = 0
        NetPayAmount = 0
        Amount = 0
        TotalExpence = 0
        TotalQty = 0
        FinalAmount = 0
        SaleAmount = 0
        SaleDifference = 0
        PurchaseCommType = ""
        AdvanceRecivedAmount = 0
        AdvanceRecivedNo = 0

        ' Each new bill gets its own commission, expense and row objects, so two bills share them
        ' only if a caller assigns the same instance to both.
        Commission = New CommissionDetails
        Expenses = New ExpensesDetails
        Rows = New List(Of PurchaseRowItemDetails)
    End Sub

    Public Property VendorId As String
    Public Property VendorName As String
    Public Property NetSaleVenderName As String
    Public Property Note As String
    Public Property VehicleNumber As String
    Public Property VehicleRent As Integer
    Public Property NetPayAmount As Integer
    Public Property Amount As Integer
    Public Property TotalExpence As Integer
    Public Property TotalQty As Double
    Public Property FinalAmount As Integer
    Public Property SaleAmount As Integer
    Public Property SaleDifference As Integer

    Public Property PurchaseCommType As String
    Public Property AdvanceRecivedAmount As Integer
    Public Property AdvanceRecivedNo As Integer

    Public Property Commission As CommissionDetails

    Public Property Expenses As ExpensesDetails

    Public Property Rows As List(Of PurchaseRowItemDetails)

    ''' <summary>
    ''' Qty is a Double while Rate and Amount are Integers, so a row can carry a fractional quantity
    ''' but only whole-number money values.
    ''' </summary>
    Public Class PurchaseRowItemDetails
        Public Sub New()
            Id = 0
            Name = ""
            Qty = 0
            Rate = 0
            Amount = 0
            SaleId = ""
            ' SaleDate is kept as text, so nothing here parses or checks it as a date.
            SaleDate = ""
            PAmountType = 0
            SaveId = 0
        End Sub
        Public Sub New(ByVal idValue As Integer, ByVal nameValue As String, ByVal qtyValue As Double, ByVal rateValue As Integer,
                       ByVal amountValue As Integer, ByVal saleIdValue As String, ByVal saleDateValue As String,
                       ByVal pAmountTypeValue As Integer, ByVal saveIdValue As Integer)
            ' These defaults are immediately overwritten by the assignments below, so the finished
            ' row holds exactly the passed arguments.
            Id = 0
            Name = ""
            Qty = 0
            Rate = 0
            Amount = 0
            SaleId = ""
            SaleDate = ""
            PAmountType = 0
            SaveId = 0
            Me.Id = idValue
            Me.Name = nameValue
            Me.Qty = qtyValue
            Me.Rate = rateValue
            Me.Amount = amountValue
            Me.SaleId = saleIdValue
            Me.SaleDate = saleDateValue
            Me.PAmountType = pAmountTypeValue
            Me.SaveId = saveIdValue
        End Sub
        Public Property Id As Integer
        Public Property Name As String
        Public Property Qty As Double
        Public Property Rate As Integer
        Public Property Amount As Integer
        Public Property SaleId As String
        Public Property SaleDate As String
        Public Property PAmountType As Integer
        Public Property SaveId As Integer
    End Class

    Public Class CommissionDetails
        Public Sub New()
            Percentage = 0
            Amount = 0
            PercentageReturn = 0
            AmountReturn = 0
        End Sub
        Public Property Percentage As Double
        Public Property Amount As Integer
        Public Property PercentageReturn As Double
        Public Property AmountReturn As Integer
    End Class

    ''' <summary>
    ''' Four fixed expense slots, each zero until set.
    ''' </summary>
    Public Class ExpensesDetails
        Public Sub New()
            Expence1 = 0
            Expence2 = 0
            Expence3 = 0
            Expence4 = 0
        End Sub
        Public Property Expence1 As Integer
        Public Property Expence2 As Integer
        Public Property Expence3 As Integer
        Public Property Expence4 As Integer
    End Class
End Class
