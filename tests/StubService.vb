<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the data service stand-in from stubs/ on a free port of this machine and a fresh SQLite
''' file, and points northwind.txt beside the tests at it before any proxy reads it. Reset puts the
''' fresh file back.
''' </summary>
Public Class StubService
    Implements IDisposable

    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly dbFile As String = Path.Combine(folder, "northwind.db")
    Private ReadOnly stub As Process

    Public Sub New()
        Dim base As String = AppDomain.CurrentDomain.BaseDirectory
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        Dim url As String

        probe.Start()
        url = "http://localhost:" & CType(probe.LocalEndpoint, IPEndPoint).Port & "/"
        probe.Stop()
        Directory.CreateDirectory(folder)
        stub = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(base, "DataServiceStub.exe") & """ " & url & " """ & dbFile & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' The stand-in prints its one line once it listens.
        stub.StandardOutput.ReadLine()
        File.Copy(dbFile, dbFile & ".fresh")
        ' The path as the proxy makes it: under xunit, BaseDirectory may lack its closing slash.
        File.WriteAllText(base & "northwind.txt", url)
    End Sub

    Public Sub Reset()
        File.Copy(dbFile & ".fresh", dbFile, True)
    End Sub

    ''' <summary>
    ''' Runs a statement on the stand-in's file directly and returns its first value.
    ''' </summary>
    Public Function Sql(ByVal statement As String) As Object
        Using connection As New SqliteConnection("Data Source=" & dbFile)
            connection.Open()
            Return New SqliteCommand(statement, connection).ExecuteScalar()
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        stub.Kill()
        Directory.Delete(folder, True)
    End Sub

End Class

<CollectionDefinition("stub")>
Public Class StubCollection
    Implements ICollectionFixture(Of StubService)
End Class
