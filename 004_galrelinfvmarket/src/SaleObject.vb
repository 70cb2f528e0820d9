''' <summary>
''' Holds sale figures in two levels: one AmountObject for the whole sale and a list of row details,
''' each carrying its own AmountObject. Totals and per-row figures therefore share one set of cash,
''' credit, commission, quantity, price, received-amount and market-fee fields.
''' </summary>
Public Class SaleObject
    Property Amount As New AmountObject
    Property Rows As New List(Of SaleSingleRowDetails)

    Public Class SaleSingleRowDetails
        Property id As String = ""
        Property name As String = ""
        Property SaleAsSupply As Boolean = False
        Property TitleForPrice As String = ""
        Property TitleForQty As String = ""
        Property Amount As New AmountObject
    End Class

    Public Class AmountObject
        Property CashAmount As Double = 0.0
        Property CreditAmount As Double = 0.0
        Property Total As Double = 0.0
        Property CashComm As Double = 0.0
        Property CreditComm As Double = 0.0
        Property TotalComm As Double = 0.0
        Property CashQty As Double = 0.0
        Property CreditQty As Double = 0.0
        Property Commission As Double = 0.0
        Property Price As Double = 0.0
        Property Qty As Double = 0.0
        Property RecivedAmount As Double = 0.0
        Property MarketFee As Double = 0.0
    End Class
End Class
