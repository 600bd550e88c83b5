Partial Public Class Products

    ''' <summary>
    ''' Everything that touches the controls or objProductsDataSet has to come after
    ''' InitializeComponent, because that call is what creates the controls and binds the text boxes
    ''' to the Products table.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        AddHandler UnitPrice_txt.DataBindings("Text").Parse, AddressOf UnitPrice_Parse

    End Sub

    ''' <summary>
    ''' Reads a price as SetTextBoxes shows it: Val of the text without its dollar sign and group
    ''' separators, so "$1,234.50" gives 1234.5.
    ''' </summary>
    Private Shared Function PriceValue(ByVal text As String) As Double
        Return Val(text.Replace("$", "").Replace(",", ""))
    End Function

    ''' <summary>
    ''' The price box's binding stores the shown price, such as "$18.00", back as a number.
    ''' </summary>
    Private Sub UnitPrice_Parse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        e.Value = CDec(PriceValue(CStr(e.Value)))
    End Sub

    ''' <summary>
    ''' Any value from Products_OpenArgs other than DBNull is passed through CStr and replaces the
    ''' supplier box's text. A DBNull value leaves the box as it is. There is no Handles clause, so
    ''' this runs only where something wires it up or calls it.
    ''' </summary>
    Friend Sub ProductName_AfterUpdate(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsDBNull(Products_OpenArgs()) Then
            Exit Sub
        Else
            SupplierID.Text = CStr(Products_OpenArgs())
        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        ' CancelCurrentEdit throws away whatever is typed into the current row but not yet
        ' committed, and the redisplay then shows the stored values again.
        Me.BindingContext(objProductsDataSet, "Products").CancelCurrentEdit()

        Call objProductsDataSet_PositionChanged()

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        ' A failed save is only reported in a message box. The redisplay below runs either way, so
        ' the form stays usable after an error.
        Try
            Call UpdateDataSet()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        'refresh the dataset
        Call objProductsDataSet_PositionChanged()

    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        '* Method: btnClose_Click()
        '*
        '* Purpose: Closes the current form.
        '*
        '* Input: button click
        '*
        '* Output: Closed form.
        '*
        '**************************************************
        Close()

    End Sub

    ''' <summary>
    ''' Each navigation handler below sets the binding manager's Position and then redisplays by
    ''' hand. Nothing is hooked to a position event, so that explicit call is what refreshes the
    ''' check box, combo boxes and counter.
    ''' </summary>
    Private Sub btnNavFirst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavFirst.Click
        '* Method: btnNavFirst_Click()
        '*
        '* Purpose: Displays the first record in the current recordset.
        '*
        '* Input: button click
        '*
        '* Output: Repositions record of the bound recordset to the first record.
        '*
        '**************************************************
        Me.BindingContext(objProductsDataSet, "Products").Position = 0
        Call objProductsDataSet_PositionChanged()

    End Sub

    Private Sub btnNavLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavLast.Click
        '* Method: btnNavLast_Click()
        '*
        '* Purpose: Displays the last record in the current recordset
        '*
        '* Input: button click
        '*
        '* Output: Repositions record of the bound recordset to the last record.
        '*
        '**************************************************
        Me.BindingContext(objProductsDataSet, "Products").Position = objProductsDataSet.Tables("Products").Rows.Count - 1

        Call objProductsDataSet_PositionChanged()

    End Sub

    ''' <summary>
    ''' The binding manager clamps positions that fall out of range. On the first record, Position -
    ''' 1 leaves it at 0, and Next on the last record stays put.
    ''' </summary>
    Private Sub btnNavPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavPrev.Click
        '* Method: btnNavPrev_Click()
        '*
        '* Purpose: Displays the previous record in the current recordset
        '*
        '* Input: button click
        '*
        '* Output: Repositions record of the bound recordset to the previous record.
        '*
        '**************************************************
        Me.BindingContext(objProductsDataSet, "Products").Position = Me.BindingContext(objProductsDataSet, "Products").Position - 1

        Call objProductsDataSet_PositionChanged()

    End Sub

    Private Sub btnNavNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNavNext.Click
        '* Method: btnNavNext_Click()
        '*
        '* Purpose: Displays the next record in the current recordset
        '*
        '* Input: button click
        '*
        '* Output: Repositions record of the bound recordset to the next record.
        '*
        '**************************************************
        Me.BindingContext(objProductsDataSet, "Products").Position = Me.BindingContext(objProductsDataSet, "Products").Position + 1

        Call objProductsDataSet_PositionChanged()

    End Sub

    ''' <summary>
    ''' Despite its name, no event calls this; each handler calls it directly. Every error is
    ''' swallowed, so a bad row value just leaves part of the display stale.
    ''' </summary>
    Private Sub objProductsDataSet_PositionChanged()
        '* Method: objProductsDataSet_PositionChanged
        '*
        '* Purpose: Updates the controls on the form with the contents of the current record.
        '*
        '* Output: Shows the current record number and the record count.
        '*
        '**************************************************

        Dim iCurrent As Integer

        Try

            ' The binding manager reports -1 when the list is empty. With 77 rows and the first
            ' one current, the label reads "1 of  77". On an empty table it reads "0 of  0" and
            ' the row setters are skipped.
            iCurrent = Me.BindingContext(objProductsDataSet, "Products").Position

            '--------------------------------------------------
            ' Display position within the record set.
            '--------------------------------------------------
            lblNavLocation.Text = (iCurrent + 1).ToString & " of  " & Me.BindingContext(objProductsDataSet, "Products").Count.ToString

            If iCurrent >= 0 Then
                ' SetCheckBoxes and SetComboBoxes read the row at iCurrent in the table's default
                ' view, which, like the binding, leaves out deleted rows and keeps the table's order.
                Call SetTextBoxes(iCurrent)
                Call SetCheckBoxes(iCurrent)
                Call SetComboBoxes(iCurrent)
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub InitComboBoxes()

        Dim i As Integer
        Dim strsql As String

        ' Both lists are queried as ID and name pairs, sorted by the display name. They must be
        ' loaded before SetComboBoxes selects entries by ID, which is why Products_Load calls this
        ' ahead of the first redisplay.
        strsql = "SELECT DISTINCT Categories.CategoryID, Categories.CategoryName " & _
                 "FROM Categories " & _
                 "ORDER BY [Categories].[CategoryName];"

        Call LoadComboBox("T", strsql, CategoryID, "Combo", i)

        strsql = "SELECT DISTINCT Suppliers.SupplierID, Suppliers.CompanyName " & _
                 "FROM Suppliers " & _
                 "ORDER BY [Suppliers].[CompanyName];"

        Call LoadComboBox("T", strsql, SupplierID, "Combo", i)

    End Sub

    ''' <summary>
    ''' The row's foreign-key values are turned into strings before the matching entry is selected.
    ''' A DBNull key becomes an empty string.
    ''' </summary>
    Private Sub SetComboBoxes(ByVal icurrent As Integer)
        Dim itemp As String

        itemp = objProductsDataSet.Tables("Products").DefaultView(icurrent).Item("CategoryID").ToString
        Call SetintComboBox(CategoryID, itemp)

        itemp = objProductsDataSet.Tables("Products").DefaultView(icurrent).Item("SupplierID").ToString
        Call SetintComboBox(SupplierID, itemp)

    End Sub

    Private Sub SetTextBoxes(ByVal icurrent As Integer)

        Try
            ' PriceValue reads the number from the bound text or from a price already shown, and
            ' the custom format adds a literal dollar sign, group separators and two decimals. For
            ' example, "1234.5" and "$1,234.50" both become "$1,234.50". The icurrent argument is
            ' not used.
            UnitPrice_txt.Text = PriceValue(UnitPrice_txt.Text).ToString("$#,##0.00")

        Catch ex As Exception

        End Try
    End Sub

    'Sets checkboxes based on icurrent
    Private Sub SetCheckBoxes(ByVal icurrent As Integer)

        ' With no caption, the check box is made square so that only the box itself shows.
        If Discontinued.Text = "" Then Discontinued.Width = Discontinued.Height
        ' The column's text, such as "True" or "False", is converted to Boolean by Visual Basic's
        ' implicit string conversion.
        Discontinued.Checked = objProductsDataSet.Tables("Products").DefaultView(icurrent).Item("Discontinued").ToString

    End Sub

    Private Sub DoCmdQuit()
        'Closes the Products form
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Failing to find the background bitmap is ignored on purpose. Load errors are shown in a
    ''' message box, and the redisplay still runs afterwards, so an empty form shows "0 of  0".
    ''' </summary>
    Private Sub Products_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Me.Dock = DockStyle.Fill
            Me.BackgroundImage = Image.FromFile("..\Images\Products.bmp")
            FormHeader_.BackgroundImage = BackgroundImage
        Catch ex As Exception
            'fine if we didn't find the bitmap
        End Try

        'Open the dataset
        Try
            Call LoadDataSet()
            Call InitComboBoxes()
        Catch oExcept As Exception
            MessageBox.Show(oExcept.Message)
        End Try

        Call objProductsDataSet_PositionChanged()

    End Sub

    ''' <summary>
    ''' The data is filled into a fresh dataset and then merged into the existing
    ''' objProductsDataSet. This keeps the same instance that the designer bound the controls to, so
    ''' the bindings stay attached.
    ''' </summary>
    Private Sub LoadDataSet()
        'Load the dataset with data for this form
        Dim newDataSet As New Global.northwind.northwind.ProductsDataSet

        'Show the user when the data was updated
        Try
            ' The timestamp is written before the fetch, so it changes even when the fetch fails.
            AsOf.Text = "As of " & Now()
            FillDataSet(newDataSet)
        Catch oExcept As Exception
            Throw oExcept
        End Try

        'Refresh the dataset
        Try
            objProductsDataSet.Clear()

            objProductsDataSet.Merge(newDataSet)
        Catch oExcept As Exception
            Throw oExcept
        End Try

    End Sub

    ''' <summary>
    ''' Turning constraints off lets ReadXml load rows without checking them one at a time. The
    ''' Finally block turns them back on, and at that point the whole table is validated, which can
    ''' throw a ConstraintException.
    ''' </summary>
    Private Sub FillDataSet(ByVal dataSet As Global.northwind.northwind.ProductsDataSet)
        'fill the data set via WS

        dataSet.EnforceConstraints = False

        Try
            xmlfill(dataSet)
        Catch oExcept As Exception
            Throw oExcept
        Finally
            dataSet.EnforceConstraints = True
        End Try

    End Sub

    ''' <summary>
    ''' The service returns the query result as an XML string, which is read into the dataset.
    ''' AcceptChanges marks every loaded row as Unchanged, so a later GetChanges holds only the
    ''' user's edits. Errors are shown here and not rethrown, so callers carry on with whatever was
    ''' read.
    ''' </summary>
    Private Sub xmlfill(ByVal ds As Global.northwind.northwind.ProductsDataSet)
        Dim TableName As String = "Products"
        Dim strSQL As String = "Select * From Products"
        Dim XMLResult As String
        Dim sr As IO.StringReader

        Try
            XMLResult = svc.GetWSData(northwindconnstr, strSQL, TableName)
            sr = New IO.StringReader(XMLResult)
            ds.ReadXml(sr)
            ds.AcceptChanges()
        Catch ex As Exception
            MessageBox.Show("Load Data Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' EndCurrentEdit pushes pending control edits into the row first; without it, GetChanges would
    ''' miss the record being edited.
    ''' </summary>
    Private Sub UpdateDataSet()

        Dim ChangedRows As Global.northwind.northwind.ProductsDataSet

        'ensure that the current record is written before trying to move off of it
        Me.BindingContext(objProductsDataSet, "Products").EndCurrentEdit()

        ' GetChanges returns Nothing when no row is added, modified or deleted. In that case the
        ' If below skips the whole save.
        ChangedRows = objProductsDataSet.GetChanges

        If Not ChangedRows Is Nothing Then
            'Update the database
            Try
                ' UpdateDataSource reloads the table from the service, saved rows included.
                Call UpdateDataSource(ChangedRows)

                'Clean up the modified flags in the dataset
                objProductsDataSet.AcceptChanges()

            Catch ex As Exception
                Throw ex
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Any other pending edits are sent to the service first, which reloads the table. AddNew then
    ''' appends a blank row and makes it current; Update sends it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Try

            Me.BindingContext(objProductsDataSet, "Products").EndCurrentEdit()

            Dim ChangedRows As Global.northwind.northwind.ProductsDataSet

            ChangedRows = objProductsDataSet.GetChanges
            AddDataSource(ChangedRows)

            ' Add the new row.
            Me.BindingContext(objProductsDataSet, "Products").AddNew()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Call objProductsDataSet_PositionChanged()
        Exit Sub
    End Sub

    ''' <summary>
    ''' Removes the current product and sends its deletion to the service.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If Me.BindingContext(objProductsDataSet, "Products").Count > 0 Then
            Me.BindingContext(objProductsDataSet, "Products").RemoveAt(Me.BindingContext(objProductsDataSet, "Products").Position)
            Call objProductsDataSet_PositionChanged()

            ' After RemoveAt, the removed row remains in the table in the Deleted state, so
            ' GetChanges still carries it to the service.
            Dim ChangedRows As Global.northwind.northwind.ProductsDataSet

            ChangedRows = objProductsDataSet.GetChanges
            DeleteDataSource(ChangedRows)
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' A DiffGram records each row's current state and, for changed rows, its original state. A
    ''' non-empty reply is shown, and then Get_Data reloads the whole table and moves back to the
    ''' first record.
    ''' </summary>
    Private Sub UpdateDataSource(ByVal ChangedRows As Global.northwind.northwind.ProductsDataSet)
        Dim TableName As String = "Products"
        Dim ResultStr As String
        Dim sw As New IO.StringWriter
        Dim strsql As String = "Select * From Products"

        Try
            If (Not ChangedRows Is Nothing) Then
                ChangedRows.WriteXml(sw, XmlWriteMode.DiffGram)
                ResultStr = svc.UpdateWSData(northwindconnstr, strsql, TableName, sw.ToString)

                If Not ResultStr = "" Then
                    MessageBox.Show(ResultStr)
                End If

                Call Get_Data()
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    Private Sub DeleteDataSource(ByVal DeletedRows As Global.northwind.northwind.ProductsDataSet)
        Dim TableName As String = "Products"
        Dim ResultStr As String
        Dim sw As New IO.StringWriter
        Dim strsql As String = "Select * From Products"
        Dim xmlstr As String

        Try
            ' A Nothing argument, which is what GetChanges gives when nothing changed, skips the
            ' service call and the reload.
            If (Not DeletedRows Is Nothing) Then
                DeletedRows.WriteXml(sw, XmlWriteMode.DiffGram)
                xmlstr = sw.ToString()

                'add the required element
                xmlstr = xmlstr.Replace("</diffgr:before>", "</diffgr:before>" + ControlChars.CrLf + _
                "  <diffgr:after>" + ControlChars.CrLf + _
                "  </diffgr:after>")

                ResultStr = svc.UpdateWSData(northwindconnstr, strsql, TableName, xmlstr)

                ' Any non-empty reply from the service is shown to the user as it is.
                If Not ResultStr = "" Then
                    MessageBox.Show(ResultStr)
                End If

                Call Get_Data()
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' The newly added row is sent as a DiffGram. A non-empty reply is shown, and then the table is
    ''' reloaded from the service.
    ''' </summary>
    Private Sub AddDataSource(ByVal AddRows As Global.northwind.northwind.ProductsDataSet)
        Dim TableName As String = "Products"
        Dim ResultStr As String
        Dim sw As New IO.StringWriter
        Dim strsql As String = "Select * From Products"

        Try
            If (Not AddRows Is Nothing) Then
                AddRows.WriteXml(sw, XmlWriteMode.DiffGram)
                ResultStr = svc.UpdateWSData(northwindconnstr, strsql, TableName, sw.ToString)

                If Not ResultStr = "" Then
                    MessageBox.Show(ResultStr)
                End If

                Call Get_Data()
            End If
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' This reloads everything from the service, stamps the time, returns to the first record and
    ''' redisplays. Errors are shown here and not rethrown, so the save paths that call this keep
    ''' going.
    ''' </summary>
    Private Sub Get_Data()
        Try
            Call LoadDataSet()
            AsOf.Text = "As of " & Now()
            Me.BindingContext(objProductsDataSet, "Products").Position = 0
            Call objProductsDataSet_PositionChanged()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnGetData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetData.Click
        Call Get_Data()
    End Sub

    ''' <summary>
    ''' With no Return statement, this Object function always yields Nothing.
    ''' </summary>
    Private Function Products_OpenArgs() As Object
        'function is a placeholder to return any information passed to the form from another form.
    End Function

End Class
