' One unbilled sale picked for a purchase bill.
Partial Public Module fvMarket
    ''' <summary>
    ''' One sale chosen for a purchase bill (frmSaleRemainingForBill, frmPurchaseBillDetails). Two
    ''' objects are equal when their SaleId is equal, so ArrayList.Remove with a freshly built object
    ''' for the same grid row takes the ticked one out again.
    ''' </summary>
    Public Class BillSaleReferenceObject
        Public SaleId As Long = 0
        Public Qty As Double = 0
        Public VenderId As Long = 0
        ''' <summary>True when none of the sale is on a bill yet.</summary>
        Public status As Boolean = False

        Public Overrides Function Equals(obj As Object) As Boolean
            Dim other As BillSaleReferenceObject = TryCast(obj, BillSaleReferenceObject)
            If other Is Nothing Then Return False
            Return other.SaleId = SaleId
        End Function

        Public Overrides Function GetHashCode() As Integer
            Return SaleId.GetHashCode()
        End Function
    End Class
End Module
