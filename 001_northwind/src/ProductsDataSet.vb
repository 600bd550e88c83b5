Namespace northwind

    ''' <summary>
    ''' Typed DataSet behind the Products window: one table, Products, with Northwind's Products
    ''' columns. ProductID is the key and numbers new rows on from the highest ID loaded;
    ''' Discontinued is False until set.
    ''' </summary>
    Public Class ProductsDataSet
        Inherits DataSet

        Public Sub New()
            MyBase.New()
            Dim table As New DataTable("Products")
            Dim productID As DataColumn = table.Columns.Add("ProductID", GetType(Integer))

            productID.AutoIncrement = True
            table.Columns.Add("ProductName", GetType(String))
            table.Columns.Add("SupplierID", GetType(Integer))
            table.Columns.Add("CategoryID", GetType(Integer))
            table.Columns.Add("QuantityPerUnit", GetType(String))
            table.Columns.Add("UnitPrice", GetType(Decimal))
            table.Columns.Add("UnitsInStock", GetType(Short))
            table.Columns.Add("UnitsOnOrder", GetType(Short))
            table.Columns.Add("ReorderLevel", GetType(Short))
            table.Columns.Add("Discontinued", GetType(Boolean)).DefaultValue = False
            table.PrimaryKey = New DataColumn() {productID}
            Tables.Add(table)
        End Sub

    End Class

End Namespace
