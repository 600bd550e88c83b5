''' <summary>
''' Example of the class library: calls each operation of northwind.rensara.RensaraService against
''' the data service that northwind.txt beside this program names, and prints what comes back.
''' </summary>
Module Example

    Const databasespec As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=northwind_data.mdb"
    Const strsql As String = "Select * From Products Where ProductID = 1"

    Sub Main()
        Dim svc As New northwind.rensara.RensaraService
        Dim products As New DataSet
        Dim schema As String, data As String
        Dim diff As New StringWriter
        Dim pending As IAsyncResult

        Console.WriteLine("Url: " & svc.Url)
        schema = svc.GetWSSchema(databasespec, strsql, "Products")
        Console.WriteLine("GetWSSchema: " & schema)
        data = svc.GetWSData(databasespec, strsql, "Products")
        Console.WriteLine("GetWSData: " & data)

        ' One changed row goes back as a DiffGram, which holds its new and its original values.
        products.ReadXmlSchema(New StringReader(schema))
        products.ReadXml(New StringReader(data))
        products.AcceptChanges()
        products.Tables("Products").Rows(0).Item("UnitsInStock") += 1
        products.WriteXml(diff, XmlWriteMode.DiffGram)
        Console.WriteLine("UpdateWSData: """ & svc.UpdateWSData(databasespec, strsql, "Products", diff.ToString) & """")

        Console.WriteLine("ExecuteNonQueryWSData: """ & svc.ExecuteNonQueryWSData(databasespec, "Update Products Set UnitsOnOrder = UnitsOnOrder + 1 Where ProductID = 1") & """")

        pending = svc.BeginGetWSData(databasespec, strsql, "Products", Nothing, Nothing)
        Console.WriteLine("BeginGetWSData/EndGetWSData: " & svc.EndGetWSData(pending))
    End Sub

End Module
