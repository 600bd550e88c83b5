''' <summary>
''' Drives the whole WinForms program against the stub service, one test per behaviour of the menu
''' and the Products window, plus two direct tests of the combo box helpers. RunProgram starts the
''' program through its own Sub Main and uses two timers on the program's thread: one runs the
''' test's script and then clicks Exit, the other closes every message box and records its text. The
''' constructor restores the fresh database before each test. Finished tests then read the stored
''' rows straight from the SQLite file through StubService.Sql.
''' </summary>
<Collection("stub")>
Public Class ProgramTests

    ''' <summary>
    ''' The one StubService shared by the "stub" collection; the assembly attribute stops its tests
    ''' from running in parallel.
    ''' </summary>
    Private ReadOnly stub As StubService
    Private ReadOnly messages As New List(Of String)

    Public Sub New(ByVal stub As StubService)
        Me.stub = stub
        ' xunit builds a new instance for each test, so each test starts from the fresh database
        ' copy.
        stub.Reset()
    End Sub

    ''' <summary>
    ''' Runs the program from Sub Main; once its menu is up, script runs on the program's thread
    ''' and Form > Exit then ends it. Message boxes are closed and their text kept in messages.
    ''' </summary>
    Private Sub RunProgram(ByVal script As Action(Of FormMenu))
        ' The script runs inside a timer tick, where an exception would not reach the test, so it
        ' is caught and kept here.
        Dim failure As Exception = Nothing
        ' Windows Forms timers tick on the thread that created them, once that thread runs a
        ' message loop, which northwind_.Main starts below.
        Dim start As New Timer With {.Interval = 50}
        Dim answer As New Timer With {.Interval = 50}

        AddHandler start.Tick, Sub()
                                   start.Stop()
                                   ' If there is not exactly one open FormMenu, Single throws,
                                   ' outside the Try.
                                   Dim menu As FormMenu = Application.OpenForms.OfType(Of FormMenu).Single
                                   Try
                                       script(menu)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   ' Exit is clicked even after a failure, so that Main returns
                                   ' and the test can end.
                                   menu.cmdExit.PerformClick()
                               End Sub
        ' Mono's message box is a form of its own, which keeps its text in msgbox_text.
        AddHandler answer.Tick, Sub()
                                    ' ToList takes a snapshot because closing a box removes it
                                    ' from OpenForms during the loop; the timer keeps ticking
                                    ' while a modal box runs its own message loop.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "MessageBoxForm").ToList
                                        messages.Add(box.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                        box.Close()
                                    Next
                                End Sub
        start.Start()
        answer.Start()
        ' Blocks until the program's last form closes.
        northwind_.Main()
        answer.Stop()
        ' Rethrowing through ExceptionDispatchInfo keeps the original stack trace of the script's
        ' failure.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' A click as a person makes it: the focus moves to the button before it acts.
    ''' </summary>
    Private Shared Sub Click(ByVal button As Button)
        ' Leaving the previously focused box raises its Leave and Validating events, which is when
        ' Windows Forms binding by default writes the text into the row.
        button.Focus()
        button.PerformClick()
    End Sub

    Private Shared Sub Type(ByVal box As TextBox, ByVal text As String)
        ' Focus first, so that a later Click or Focus elsewhere leaves this box and the binding
        ' sees the edit.
        box.Focus()
        box.Text = text
    End Sub

    Private Function OpenProducts(ByVal menu As FormMenu) As Products
        menu.MfrmProducts.PerformClick()
        Return Application.OpenForms.OfType(Of Products).Single
    End Function

    <Fact>
    Public Sub MenuShowsAboutAndExitEndsTheProgram()
        Dim title As String = ""

        RunProgram(Sub(menu)
                       title = menu.Text
                       menu.Menuabout.PerformClick()
                   End Sub)
        Assert.Equal("northwind Menu- web service", title)
        ' The same single message is the About box, checked at both ends.
        Assert.StartsWith("Converted by ", messages.Single)
        Assert.EndsWith(" Version 1.1.1213", messages.Single)
        ' Exit left no form open at all.
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub ProductsOpensOnTheFirstProduct()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' The label's format, including its two spaces, is kept as the window shows
                       ' it.
                       Assert.Equal("1 of  6", window.lblNavLocation.Text)
                       Assert.Equal("1", window.ProductID_txt.Text)
                       Assert.Equal("Chai", window.ProductName_.Text)
                       Assert.Equal("10 boxes x 20 bags", window.QuantityPerUnit_txt.Text)
                       ' Formatted once, from the stored 18.
                       Assert.Equal("$18.00", window.UnitPrice_txt.Text)
                       Assert.Equal("39", window.UnitsInStock_txt.Text)
                       ' Both combos display their item as "ID|Name".
                       Assert.Equal("1|Exotic Liquids", window.SupplierID.Text)
                       Assert.Equal("1|Beverages", window.CategoryID.Text)
                       Assert.False(window.Discontinued.Checked)
                   End Sub)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub NavigationMovesThroughTheProductsAndStopsAtTheEnds()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' Prev on the first product stays at 1 of 6.
                       Click(window.btnNavPrev)
                       Assert.Equal("1 of  6", window.lblNavLocation.Text)
                       Click(window.btnNavNext)
                       Assert.Equal("2 of  6", window.lblNavLocation.Text)
                       Assert.Equal("Chang", window.ProductName_.Text)
                       Click(window.btnNavLast)
                       ' Next on the last product stays at 6 of 6.
                       Click(window.btnNavNext)
                       Assert.Equal("6 of  6", window.lblNavLocation.Text)
                       Assert.Equal("Grandma's Boysenberry Spread", window.ProductName_.Text)
                       Assert.Equal("$25.00", window.UnitPrice_txt.Text)
                       Assert.Equal("3|Grandma Kelly's Homestead", window.SupplierID.Text)
                       Assert.Equal("2|Condiments", window.CategoryID.Text)
                       Click(window.btnNavPrev)
                       Assert.Equal("5 of  6", window.lblNavLocation.Text)
                       Assert.Equal("$21.35", window.UnitPrice_txt.Text)
                       Assert.True(window.Discontinued.Checked)
                       Click(window.btnNavFirst)
                       Assert.Equal("1 of  6", window.lblNavLocation.Text)
                       Assert.Equal("Chai", window.ProductName_.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub UpdateSavesTheTypedField()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       Type(window.UnitPrice_txt, "19.5")
                       ' Two updates in a row: the second must keep the first's price as well as
                       ' store the name.
                       Click(window.btnUpdate)
                       Type(window.ProductName_, "Chai Tea")
                       Click(window.btnUpdate)
                   End Sub)
        Assert.Empty(messages)
        Assert.Equal("Chai Tea", stub.Sql("SELECT ProductName FROM Products WHERE ProductID = 1"))
        ' SQLite returns the price as a floating-point value, hence CDbl.
        Assert.Equal(19.5, CDbl(stub.Sql("SELECT UnitPrice FROM Products WHERE ProductID = 1")))
    End Sub

    <Fact>
    Public Sub UpdateKeepsThePriceAfterAMoveThatGoesNowhere()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       Click(window.btnNavLast)
                       ' A move that goes nowhere, after which leaving the formatted "$25.00"
                       ' price box must not change the stored price of 25.
                       Click(window.btnNavNext)
                       window.UnitPrice_txt.Focus()
                       Type(window.ProductName_, "Boysenberry Spread")
                       Click(window.btnUpdate)
                   End Sub)
        Assert.Equal("Boysenberry Spread", stub.Sql("SELECT ProductName FROM Products WHERE ProductID = 6"))
        Assert.Equal(25.0, CDbl(stub.Sql("SELECT UnitPrice FROM Products WHERE ProductID = 6")))
    End Sub

    <Fact>
    Public Sub AddStoresANewProduct()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' The new row becomes product 7; SupplierID, CategoryID and Discontinued
                       ' are left untouched.
                       Click(window.btnAdd)
                       Type(window.ProductName_, "Tofu")
                       Type(window.UnitPrice_txt, "23.25")
                       Type(window.UnitsInStock_txt, "35")
                       Click(window.btnUpdate)
                       Click(window.btnNavLast)
                       Assert.Equal("7 of  7", window.lblNavLocation.Text)
                       Assert.Equal("Tofu", window.ProductName_.Text)
                       Assert.Equal("$23.25", window.UnitPrice_txt.Text)
                       Assert.Equal("", window.SupplierID.Text)
                       Assert.Equal("", window.CategoryID.Text)
                       Assert.False(window.Discontinued.Checked)
                   End Sub)
        Assert.Empty(messages)
        ' Discontinued is stored as False without being ticked, from the column default in
        ' ProductsDataSet.
        Assert.Equal(False, stub.Sql("SELECT Discontinued FROM Products WHERE ProductName = 'Tofu'"))
        Assert.Equal(23.25, CDbl(stub.Sql("SELECT UnitPrice FROM Products WHERE ProductName = 'Tofu'")))
        ' SQLite returns integers as Long, hence CInt.
        Assert.Equal(35, CInt(stub.Sql("SELECT UnitsInStock FROM Products WHERE ProductName = 'Tofu'")))
    End Sub

    <Fact>
    Public Sub UpdateShowsTheServiceErrorForAProductWithNoName()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       Click(window.btnAdd)
                       ' A new row with no name, which the service's insert rejects; its error
                       ' text is shown in a message box.
                       Click(window.btnUpdate)
                   End Sub)
        Assert.Contains("constraints", messages.Single)
        ' The failed insert leaves the six products unchanged.
        Assert.Equal(6L, stub.Sql("SELECT COUNT(*) FROM Products"))
    End Sub

    <Fact>
    Public Sub GetDataShowsWhatChangedMeanwhile()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' The row is changed in the file directly, behind the window's loaded copy.
                       stub.Sql("UPDATE Products SET ProductName = 'Chai Latte' WHERE ProductID = 1")
                       ' Cleared first, so the assertion below proves that GetData wrote the label
                       ' again.
                       window.AsOf.Text = ""
                       Click(window.btnGetData)
                       Assert.Equal("Chai Latte", window.ProductName_.Text)
                       ' The label reads "As of " followed by a time within the last minute.
                       Assert.InRange(CDate(window.AsOf.Text.Substring("As of ".Length)), Now.AddMinutes(-1), Now)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CloseClosesTheProductsWindow()
        RunProgram(Sub(menu)
                       Click(OpenProducts(menu).btnClose)
                       Assert.Empty(Application.OpenForms.OfType(Of Products))
                   End Sub)
    End Sub

    <Fact>
    Public Sub RefreshThrowsAwayTypedText()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' Under Mono, only the first edit of a row is begun for the binding to cancel.
                       For Each typed As String In {"typed", "typed again"}
                           Type(window.ProductName_, typed)
                           Click(window.btnRefresh)
                           Assert.Equal("Chai", window.ProductName_.Text)
                       Next
                       ' Nothing means the DataSet holds no pending changes after the refreshes.
                       Assert.Null(window.objProductsDataSet.GetChanges)
                   End Sub)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheProduct()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' Product 2 is deleted from position 2, and the window then shows 1 of 5.
                       Click(window.btnNavNext)
                       Click(window.btnDelete)
                       Assert.Equal("1 of  5", window.lblNavLocation.Text)
                   End Sub)
        Assert.Empty(messages)
        Assert.Equal(0L, stub.Sql("SELECT COUNT(*) FROM Products WHERE ProductID = 2"))
    End Sub

    <Fact>
    Public Sub DeleteShowsTheServiceErrorAndKeepsTheProduct()
        RunProgram(Sub(menu)
                       Dim window As Products = OpenProducts(menu)
                       ' Changing the stock in the file makes the window's original values stale,
                       ' so the command builder's update matches no row and the service reports a
                       ' concurrency error instead of deleting.
                       stub.Sql("UPDATE Products SET UnitsInStock = 99 WHERE ProductID = 1")
                       Click(window.btnDelete)
                       ' The product stays in the window as well as in the file.
                       Assert.Equal("1 of  6", window.lblNavLocation.Text)
                   End Sub)
        Assert.NotEmpty(messages.Single)
        Assert.Equal(1L, stub.Sql("SELECT COUNT(*) FROM Products WHERE ProductID = 1"))
    End Sub

    <Fact>
    Public Sub LoadComboBoxKeysItsListByNumberOrByText()
        Dim byNumber As New ComboBox, byText As New ComboBox

        Using form As New Form
            form.Controls.AddRange({byNumber, byText})
            ' A query with two columns yields clCombointIDName items, with an integer ID and a
            ' Name of "ID|Name"; a single text column yields clCombostrIDName items, with ID and
            ' Name both the text.
            LoadComboBox("T", "SELECT CategoryID, CategoryName FROM Categories ORDER BY CategoryID", byNumber, "Combo", 0)
            LoadComboBox("T", "SELECT Country FROM Suppliers ORDER BY SupplierID", byText, "Combo", 0)
            Assert.Equal(3, byNumber.Items.Count)
            Assert.Equal(2, CType(byNumber.Items(1), clCombointIDName).ID)
            Assert.Equal("2|Condiments", CType(byNumber.Items(1), clCombointIDName).Name)
            Assert.Equal("USA", CType(byText.Items(1), clCombostrIDName).ID)
            Assert.Equal("USA", CType(byText.Items(1), clCombostrIDName).Name)
        End Using
    End Sub

    <Fact>
    Public Sub SetintComboBoxSelectsByNumberAndClearsOnAnEmptyKey()
        Dim combo As New ComboBox

        combo.Items.Add(New clCombointIDName With {.ID = 1, .Name = "1|Beverages"})
        combo.Items.Add(New clCombointIDName With {.ID = 2, .Name = "2|Condiments"})
        ' "2" selects the item whose ID is 2.
        SetintComboBox(combo, "2")
        Assert.Equal("2|Condiments", combo.Text)
        ' "9" matches no item, so the selection stays as it was.
        SetintComboBox(combo, "9")
        Assert.Equal("2|Condiments", combo.Text)
        ' An empty key clears the combo's text.
        SetintComboBox(combo, "")
        Assert.Equal("", combo.Text)
    End Sub

End Class
