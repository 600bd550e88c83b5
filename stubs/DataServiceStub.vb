' Stand-in for the SOAP data service that the program's proxy (northwind.rensara.RensaraService)
' calls, and for the Access database behind it; not the real service. A console program under Mono:
'     mono DataServiceStub.exe [url-prefix] [sqlite-file]
' It listens on url-prefix (default http://localhost:8080/) and answers the proxy's SOAP 1.1 posts
' for GetWSData, GetWSSchema, UpdateWSData and ExecuteNonQueryWSData on a SQLite file (default
' northwind.db beside it), made on first start from northwind.sql. The databasespec that the
' program sends names an Access file and is ignored.
Module DataServiceStub

    Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Const ServiceNamespace As String = "http://tempuri.org/RensaraWebService/RensaraService"

    Private connectionString As String

    Sub Main(ByVal args() As String)
        Dim prefix As String = "http://localhost:8080/"
        Dim dbFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.db")
        Dim listener As New HttpListener

        If args.Length > 0 Then prefix = args(0)
        If args.Length > 1 Then dbFile = args(1)
        connectionString = "Data Source=" & dbFile
        If Not File.Exists(dbFile) Then
            ExecuteNonQuery(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "northwind.sql")))
        End If

        listener.Prefixes.Add(prefix)
        listener.Start()
        Console.WriteLine("Data service stand-in on " & prefix & " with " & dbFile)
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    ''' <summary>
    ''' Reads one wrapped document/literal request, runs its operation and writes the wrapped reply.
    ''' The result is the operation's text, "" for a successful update, or the error's message.
    ''' </summary>
    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As New XmlDocument
        Dim operation As XmlElement = Nothing
        Dim result As String = ""
        Dim body As New MemoryStream

        Try
            request.Load(context.Request.InputStream)
            operation = request.DocumentElement.Item("Body", SoapNamespace).SelectSingleNode("*")
            Select Case operation.LocalName
                Case "GetWSData"
                    result = Query(Argument(operation, "controlsource"), Argument(operation, "fname")).GetXml()
                Case "GetWSSchema"
                    result = Query(Argument(operation, "controlsource"), Argument(operation, "fname")).GetXmlSchema()
                Case "UpdateWSData"
                    Update(Argument(operation, "controlsource"), Argument(operation, "fname"), Argument(operation, "Diff"))
                Case "ExecuteNonQueryWSData"
                    ExecuteNonQuery(Argument(operation, "strSQL"))
            End Select
        Catch ex As Exception
            result = ex.Message
        End Try

        Using writer As XmlWriter = XmlWriter.Create(body, New XmlWriterSettings With {.Encoding = New Text.UTF8Encoding(False)})
            writer.WriteStartElement("soap", "Envelope", SoapNamespace)
            writer.WriteStartElement("soap", "Body", SoapNamespace)
            writer.WriteStartElement(operation.LocalName & "Response", ServiceNamespace)
            writer.WriteElementString(operation.LocalName & "Result", ServiceNamespace, result)
            writer.WriteEndDocument()
        End Using
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.ContentLength64 = body.Length
        context.Response.OutputStream.Write(body.ToArray(), 0, CInt(body.Length))
        context.Response.Close()
    End Sub

    Private Function Argument(ByVal operation As XmlElement, ByVal name As String) As String
        Return operation.Item(name, ServiceNamespace).InnerText
    End Function

    ''' <summary>
    ''' Runs sql as it is; its result becomes the DataSet's table fname.
    ''' </summary>
    Private Function Query(ByVal sql As String, ByVal fname As String) As DataSet
        Dim data As New DataSet

        Using adapter As New SqliteDataAdapter(sql, connectionString)
            adapter.Fill(data, fname)
        End Using
        Return data
    End Function

    ''' <summary>
    ''' Reads the DiffGram against the schema of sql and applies its added, changed and deleted rows
    ''' to that table through a command builder.
    ''' </summary>
    Private Sub Update(ByVal sql As String, ByVal fname As String, ByVal diff As String)
        Dim data As New DataSet

        Using adapter As New SqliteDataAdapter(sql, connectionString), builder As New SqliteCommandBuilder(adapter)
            adapter.FillSchema(data, SchemaType.Source, fname)
            data.ReadXml(New StringReader(diff), XmlReadMode.DiffGram)
            adapter.Update(data, fname)
        End Using
    End Sub

    Private Sub ExecuteNonQuery(ByVal sql As String)
        Using connection As New SqliteConnection(connectionString)
            connection.Open()
            Using command As New SqliteCommand(sql, connection)
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

End Module
