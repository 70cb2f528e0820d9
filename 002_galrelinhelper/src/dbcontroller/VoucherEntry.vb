' Carries one voucher line for dbConnectionController.Voucher: row id, account id, description,
' and debit and credit amounts. The constructor takes the description before the two amounts.
Namespace dbcontroller
Public Class VoucherEntry
    Public Id As Double
    Public Account_id As Double
    Public Debit As Double
    Public Credit As Double
    Public Description As String

    Public Sub New(ByVal id As Double, ByVal account_id As Double, ByVal description As String, ByVal debit As Double, ByVal credit As Double)
        Me.Id = id
        Me.Account_id = account_id
        Me.Description = description
        Me.Debit = debit
        Me.Credit = credit
    End Sub
End Class
End Namespace
