' Builds a comma-separated summary of product quantities and average rates from a list of
' ProductDetail items. The list is copied into a DataTable by reflecting over the item type's
' properties. The rows are grouped by Product, and Qty and Total are summed per group. Each group
' becomes the text "Product Qty/AverageRate", where the average is the rounded value of Total
' divided by Qty.
Imports System.ComponentModel

Public Module PrductQtyDetailDescription
    Private Function ConvertToDataTable(Of T)(ByVal list As IList(Of T)) As DataTable
        Dim entityType As Type = GetType(T)
        Dim table As New DataTable()
        ' Each public property of T becomes one column, and the same descriptors are reused below
        ' to fill the rows, so column names always match property names.
        Dim fields As PropertyDescriptorCollection = TypeDescriptor.GetProperties(entityType)
        For Each field As PropertyDescriptor In fields
            ' DataColumn cannot take a Nullable type, so a property such as Integer? gets a column
            ' of its underlying type.
            table.Columns.Add(field.Name, If(Nullable.GetUnderlyingType(field.PropertyType), field.PropertyType))
        Next
        For Each item As T In list
            Dim row As DataRow = table.NewRow()
            For Each field As PropertyDescriptor In fields
                ' A property value of Nothing is stored as DBNull, because a DataRow field needs
                ' DBNull to be empty.
                row(field.Name) = If(field.GetValue(item), DBNull.Value)
            Next
            table.Rows.Add(row)
        Next
        Return table
    End Function

    Public Function PrductQtyDetailDescriptionResult(Of T)(ByVal list As IList(Of T)) As String
        Dim data As List(Of ProductDetail) = list
        Dim dt As DataTable = ConvertToDataTable(list)
        ' Example: ("Tea", 2 at 10) and ("Tea", 3 at 12) group to Qty 5 and Total 56.
        Dim GetDataTable As DataTable = dt.AsEnumerable().GroupBy(Function(r As DataRow) r("Product")).Select(
            Function(grp As IGrouping(Of Object, DataRow))
                ' The new row comes from dt so that it has the same schema that CopyToDataTable
                ' copies. An empty list gives no groups, and CopyToDataTable throws on an empty
                ' sequence.
                Dim row As DataRow = dt.NewRow
                row("Product") = grp.Key
                row("Rate") = grp.Sum(Function(r) Convert.ToInt32(r("Rate")))
                row("Qty") = grp.Sum(Function(r) Convert.ToInt32(r("Qty")))
                row("Total") = grp.Sum(Function(r) Convert.ToInt32(r("Total")))
                Return row
            End Function).CopyToDataTable

        Dim result As New ArrayList
        For Each _row As DataRow In GetDataTable.Rows
            Dim Product As String = _row("Product")
            Dim Qty As Integer = _row("Qty")
            Dim Total As Integer = _row("Total")
            Dim Rate As Integer = Total / Qty
            ' With the example totals, 56/5 = 11.2 rounds to 11, which gives "Tea 5/11".
            result.Add(Product & " " & Qty & "/" & Math.Round(Total / Qty).ToString)
        Next
        Dim PrductQtyDetailDescriptionDt As String = String.Join(",", result.ToArray)
        Return PrductQtyDetailDescriptionDt
    End Function

    Public Class ProductDetail
        Public Property Product As String
        Public Property Rate As Integer
        Public Property Qty As Integer
        Public Property Total As Integer

        Public Sub New(Product As String, Qty As Integer, Rate As Integer)
            Me.Product = Product
            Me.Rate = Rate
            Me.Qty = Qty
            ' Total is computed once here, so changing Rate or Qty later leaves it stale.
            Me.Total = (Rate * Qty)
        End Sub

        Public Overrides Function ToString() As String
            Return String.Format("[{0}, {1}, {2}, {3}]", Product, Rate, Qty, Total)
        End Function
    End Class
End Module
