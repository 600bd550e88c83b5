''' <summary>
''' Calls the RensaraService proxy directly against the stub service: the constructor's choice of
''' Url from northwind.txt, the two reading operations, a DiffGram update, and ExecuteNonQueryWSData
''' both blocking and through Begin/End. Each test starts from the fresh database.
''' </summary>
<Collection("stub")>
Public Class RensaraServiceTests

    ''' <summary>
    ''' Names an Access file that the stub service ignores; the SQL reaches SQLite as written.
    ''' </summary>
    Const databasespec As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=northwind_data.mdb"
    Const strsql As String = "Select * From Products Where ProductID = 1"

    Private ReadOnly stub As StubService

    Public Sub New(ByVal stub As StubService)
        Me.stub = stub
        stub.Reset()
    End Sub

    <Fact>
    Public Sub TheUrlComesFromTheFirstLineOfNorthwindTxt()
        ' The path as the constructor makes it.
        Dim settings As String = AppDomain.CurrentDomain.BaseDirectory & "northwind.txt"
        Dim saved As String = File.ReadAllText(settings)

        Try
            File.Delete(settings)
            ' With no northwind.txt, the Url falls back to localhost.
            Assert.Equal("http://localhost/rensarawebservice/rensaraservice.asmx", New RensaraService().Url)
            File.WriteAllText(settings, " http://server:81/app " & vbLf & "http://other/")
            ' Only the first line is used, trimmed, with the service path appended.
            Assert.Equal("http://server:81/app/rensarawebservice/rensaraservice.asmx", New RensaraService().Url)
            File.WriteAllText(settings, "http://server/" & vbLf)
            ' A closing slash on the first line is not doubled.
            Assert.Equal("http://server/rensarawebservice/rensaraservice.asmx", New RensaraService().Url)
            File.WriteAllText(settings, "  " & vbLf & "http://other/")
            ' A blank first line falls back to localhost, even when a later line holds a URL.
            Assert.Equal("http://localhost/rensarawebservice/rensaraservice.asmx", New RensaraService().Url)
            File.WriteAllText(settings, "")
            Assert.Equal("http://localhost/rensarawebservice/rensaraservice.asmx", New RensaraService().Url)
        Finally
            ' Restores the stub's URL for the other tests in the collection.
            File.WriteAllText(settings, saved)
        End Try
    End Sub

    <Fact>
    Public Sub GetWSDataAndGetWSSchemaReturnTheQueryAsADataSet()
        Dim svc As New RensaraService
        Dim products As New DataSet

        products.ReadXmlSchema(New StringReader(svc.GetWSSchema(databasespec, strsql, "Products")))
        ' Through SQLite, integer columns come back as Long, which is why the other tests compare
        ' with 40L and 5L.
        Assert.Equal(GetType(Long), products.Tables("Products").Columns("ProductID").DataType)
        Assert.Equal(GetType(Decimal), products.Tables("Products").Columns("UnitPrice").DataType)
        products.ReadXml(New StringReader(svc.GetWSData(databasespec, strsql, "Products")))
        Assert.Equal(stub.Sql("SELECT ProductName FROM Products WHERE ProductID = 1"), products.Tables("Products").Rows.Cast(Of DataRow).Single.Item("ProductName"))
    End Sub

    <Fact>
    Public Sub UpdateWSDataAppliesTheChangedRowOfADiffGram()
        Dim svc As New RensaraService
        Dim products As New DataSet
        Dim diff As New StringWriter

        products.ReadXmlSchema(New StringReader(svc.GetWSSchema(databasespec, strsql, "Products")))
        products.ReadXml(New StringReader(svc.GetWSData(databasespec, strsql, "Products")))
        ' After AcceptChanges, the one edit below is the only change, and the DiffGram carries it
        ' with the row's original values.
        products.AcceptChanges()
        products.Tables("Products").Rows(0).Item("UnitsInStock") = 40
        products.WriteXml(diff, XmlWriteMode.DiffGram)
        ' An empty result is how the stub service reports a successful update.
        Assert.Equal("", svc.UpdateWSData(databasespec, strsql, "Products", diff.ToString))
        Assert.Equal(40L, stub.Sql("SELECT UnitsInStock FROM Products WHERE ProductID = 1"))
    End Sub

    <Fact>
    Public Sub ExecuteNonQueryWSDataRunsTheStatementBlockingOrBeginEnd()
        Dim svc As New RensaraService
        Dim pending As IAsyncResult

        Assert.Equal("", svc.ExecuteNonQueryWSData(databasespec, "Update Products Set UnitsOnOrder = 5 Where ProductID = 1"))
        Assert.Equal(5L, stub.Sql("SELECT UnitsOnOrder FROM Products WHERE ProductID = 1"))
        pending = svc.BeginExecuteNonQueryWSData(databasespec, "Delete From Products Where ProductID = 2", Nothing, Nothing)
        Assert.Equal("", svc.EndExecuteNonQueryWSData(pending))
        ' Deleting product 2 leaves five of the six.
        Assert.Equal(5L, stub.Sql("SELECT COUNT(*) FROM Products"))
    End Sub

End Class
