Partial Public Class Products
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents objProductsDataSet As Global.northwind.northwind.ProductsDataSet
    Friend WithEvents lblNavLocation As System.Windows.Forms.Label
    Friend WithEvents btnNavFirst As System.Windows.Forms.Button
    Friend WithEvents btnNavLast As System.Windows.Forms.Button
    Friend WithEvents btnNavNext As System.Windows.Forms.Button
    Friend WithEvents btnNavPrev As System.Windows.Forms.Button
    Friend WithEvents btnGetData As System.Windows.Forms.Button
    Friend WithEvents AsOf As System.Windows.Forms.Label
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ProductID_txt As System.Windows.Forms.TextBox
    Friend WithEvents ProductIDLabel As System.Windows.Forms.Label
    Friend WithEvents ProductName_ As System.Windows.Forms.TextBox
    Friend WithEvents ProductNameLabel As System.Windows.Forms.Label
    Friend WithEvents QuantityPerUnit_txt As System.Windows.Forms.TextBox
    Friend WithEvents QuantityPerUnitLabel As System.Windows.Forms.Label
    Friend WithEvents UnitPrice_txt As System.Windows.Forms.TextBox
    Friend WithEvents UnitPriceLabel As System.Windows.Forms.Label
    Friend WithEvents UnitsInStock_txt As System.Windows.Forms.TextBox
    Friend WithEvents UnitsInStockLabel As System.Windows.Forms.Label
    Friend WithEvents UnitsOnOrder_txt As System.Windows.Forms.TextBox
    Friend WithEvents UnitsOnOrderLabel As System.Windows.Forms.Label
    Friend WithEvents ReorderLevel_txt As System.Windows.Forms.TextBox
    Friend WithEvents ReorderLevelLabel As System.Windows.Forms.Label
    Friend WithEvents Discontinued As System.Windows.Forms.CheckBox
    Friend WithEvents DiscontinuedLabel As System.Windows.Forms.Label
    Friend WithEvents CategoryID As System.Windows.Forms.ComboBox
    Friend WithEvents CategoryLabel As System.Windows.Forms.Label
    Friend WithEvents SupplierID As System.Windows.Forms.ComboBox
    Friend WithEvents SupplierLabel As System.Windows.Forms.Label
    Friend WithEvents FormHeader_ As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Products))
        Me.objProductsDataSet = New Global.northwind.northwind.ProductsDataSet()
        Me.btnUpdate = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblNavLocation = New System.Windows.Forms.Label()
        Me.btnNavFirst = New System.Windows.Forms.Button()
        Me.btnNavLast = New System.Windows.Forms.Button()
        Me.btnNavNext = New System.Windows.Forms.Button()
        Me.btnNavPrev = New System.Windows.Forms.Button()
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ProductID_txt = New System.Windows.Forms.TextBox()
        Me.ProductIDLabel = New System.Windows.Forms.Label()
        Me.ProductName_ = New System.Windows.Forms.TextBox()
        Me.ProductNameLabel = New System.Windows.Forms.Label()
        Me.QuantityPerUnit_txt = New System.Windows.Forms.TextBox()
        Me.QuantityPerUnitLabel = New System.Windows.Forms.Label()
        Me.UnitPrice_txt = New System.Windows.Forms.TextBox()
        Me.UnitPriceLabel = New System.Windows.Forms.Label()
        Me.UnitsInStock_txt = New System.Windows.Forms.TextBox()
        Me.UnitsInStockLabel = New System.Windows.Forms.Label()
        Me.UnitsOnOrder_txt = New System.Windows.Forms.TextBox()
        Me.UnitsOnOrderLabel = New System.Windows.Forms.Label()
        Me.ReorderLevel_txt = New System.Windows.Forms.TextBox()
        Me.ReorderLevelLabel = New System.Windows.Forms.Label()
        Me.Discontinued = New System.Windows.Forms.CheckBox()
        Me.DiscontinuedLabel = New System.Windows.Forms.Label()
        Me.CategoryID = New System.Windows.Forms.ComboBox()
        Me.CategoryLabel = New System.Windows.Forms.Label()
        Me.SupplierID = New System.Windows.Forms.ComboBox()
        Me.SupplierLabel = New System.Windows.Forms.Label()
        Me.FormHeader_ = New System.Windows.Forms.Label()
        Me.AsOf = New System.Windows.Forms.Label()
        Me.btnGetData = New System.Windows.Forms.Button()
        CType(Me.objProductsDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'objProductsDataSet
        '
        Me.objProductsDataSet.DataSetName = "ProductsDataSet"
        Me.objProductsDataSet.Locale = New System.Globalization.CultureInfo("en-US")
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUpdate.Image = CType(resources.GetObject("btnUpdate.Image"), System.Drawing.Image)
        Me.btnUpdate.Location = New System.Drawing.Point(260, 316)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(30, 30)
        Me.btnUpdate.TabIndex = 104
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.Location = New System.Drawing.Point(229, 316)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(30, 30)
        Me.btnAdd.TabIndex = 105
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(291, 316)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(30, 30)
        Me.btnDelete.TabIndex = 103
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnRefresh.CausesValidation = False
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Image = CType(resources.GetObject("btnRefresh.Image"), System.Drawing.Image)
        Me.btnRefresh.Location = New System.Drawing.Point(322, 316)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(30, 30)
        Me.btnRefresh.TabIndex = 102
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.Location = New System.Drawing.Point(353, 316)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(30, 30)
        Me.btnClose.TabIndex = 101
        '
        'lblNavLocation
        '
        Me.lblNavLocation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNavLocation.BackColor = System.Drawing.Color.White
        Me.lblNavLocation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNavLocation.Location = New System.Drawing.Point(62, 316)
        Me.lblNavLocation.Name = "lblNavLocation"
        Me.lblNavLocation.Size = New System.Drawing.Size(104, 30)
        Me.lblNavLocation.TabIndex = 9
        Me.lblNavLocation.Text = "No Records"
        Me.lblNavLocation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNavFirst
        '
        Me.btnNavFirst.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNavFirst.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNavFirst.Image = CType(resources.GetObject("btnNavFirst.Image"), System.Drawing.Image)
        Me.btnNavFirst.Location = New System.Drawing.Point(0, 316)
        Me.btnNavFirst.Name = "btnNavFirst"
        Me.btnNavFirst.Size = New System.Drawing.Size(30, 30)
        Me.btnNavFirst.TabIndex = 7
        '
        'btnNavLast
        '
        Me.btnNavLast.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNavLast.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNavLast.Image = CType(resources.GetObject("btnNavLast.Image"), System.Drawing.Image)
        Me.btnNavLast.Location = New System.Drawing.Point(198, 316)
        Me.btnNavLast.Name = "btnNavLast"
        Me.btnNavLast.Size = New System.Drawing.Size(30, 30)
        Me.btnNavLast.TabIndex = 11
        '
        'btnNavNext
        '
        Me.btnNavNext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNavNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNavNext.Image = CType(resources.GetObject("btnNavNext.Image"), System.Drawing.Image)
        Me.btnNavNext.Location = New System.Drawing.Point(167, 316)
        Me.btnNavNext.Name = "btnNavNext"
        Me.btnNavNext.Size = New System.Drawing.Size(30, 30)
        Me.btnNavNext.TabIndex = 10
        '
        'btnNavPrev
        '
        Me.btnNavPrev.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnNavPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNavPrev.Image = CType(resources.GetObject("btnNavPrev.Image"), System.Drawing.Image)
        Me.btnNavPrev.Location = New System.Drawing.Point(31, 316)
        Me.btnNavPrev.Name = "btnNavPrev"
        Me.btnNavPrev.Size = New System.Drawing.Size(30, 30)
        Me.btnNavPrev.TabIndex = 8
        '
        'TitleLabel
        '
        Me.TitleLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.TitleLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.TitleLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.TitleLabel.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(140, 20)
        Me.TitleLabel.Name = "TitleLabel"
        Me.TitleLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TitleLabel.Size = New System.Drawing.Size(85, 26)
        Me.TitleLabel.TabIndex = 201
        Me.TitleLabel.Text = "Products"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ProductID_txt
        '
        Me.ProductID_txt.AcceptsReturn = True
        Me.ProductID_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProductID_txt.AutoSize = False
        Me.ProductID_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProductID_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProductID_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.ProductID"))
        Me.ProductID_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductID_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProductID_txt.Location = New System.Drawing.Point(230, 66)
        Me.ProductID_txt.MaxLength = 0
        Me.ProductID_txt.Multiline = True
        Me.ProductID_txt.Name = "ProductID_txt"
        Me.ProductID_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProductID_txt.Size = New System.Drawing.Size(64, 17)
        Me.ProductID_txt.TabIndex = 204
        Me.ProductID_txt.Text = ""
        '
        'ProductIDLabel
        '
        Me.ProductIDLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProductIDLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ProductIDLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ProductIDLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProductIDLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductIDLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProductIDLabel.Location = New System.Drawing.Point(146, 66)
        Me.ProductIDLabel.Name = "ProductIDLabel"
        Me.ProductIDLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProductIDLabel.Size = New System.Drawing.Size(79, 19)
        Me.ProductIDLabel.TabIndex = 205
        Me.ProductIDLabel.Text = "Product ID:"
        '
        'ProductName_
        '
        Me.ProductName_.AcceptsReturn = True
        Me.ProductName_.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProductName_.AutoSize = False
        Me.ProductName_.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ProductName_.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ProductName_.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.ProductName"))
        Me.ProductName_.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductName_.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ProductName_.Location = New System.Drawing.Point(230, 91)
        Me.ProductName_.MaxLength = 0
        Me.ProductName_.Multiline = True
        Me.ProductName_.Name = "ProductName_"
        Me.ProductName_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProductName_.Size = New System.Drawing.Size(219, 17)
        Me.ProductName_.TabIndex = 206
        Me.ProductName_.Text = ""
        '
        'ProductNameLabel
        '
        Me.ProductNameLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProductNameLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ProductNameLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ProductNameLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ProductNameLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProductNameLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProductNameLabel.Location = New System.Drawing.Point(127, 91)
        Me.ProductNameLabel.Name = "ProductNameLabel"
        Me.ProductNameLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ProductNameLabel.Size = New System.Drawing.Size(98, 19)
        Me.ProductNameLabel.TabIndex = 207
        Me.ProductNameLabel.Text = "Product Name:"
        '
        'QuantityPerUnit_txt
        '
        Me.QuantityPerUnit_txt.AcceptsReturn = True
        Me.QuantityPerUnit_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.QuantityPerUnit_txt.AutoSize = False
        Me.QuantityPerUnit_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.QuantityPerUnit_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.QuantityPerUnit_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.QuantityPerUnit"))
        Me.QuantityPerUnit_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityPerUnit_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.QuantityPerUnit_txt.Location = New System.Drawing.Point(230, 165)
        Me.QuantityPerUnit_txt.MaxLength = 0
        Me.QuantityPerUnit_txt.Multiline = True
        Me.QuantityPerUnit_txt.Name = "QuantityPerUnit_txt"
        Me.QuantityPerUnit_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QuantityPerUnit_txt.Size = New System.Drawing.Size(219, 17)
        Me.QuantityPerUnit_txt.TabIndex = 208
        Me.QuantityPerUnit_txt.Text = ""
        '
        'QuantityPerUnitLabel
        '
        Me.QuantityPerUnitLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.QuantityPerUnitLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.QuantityPerUnitLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.QuantityPerUnitLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.QuantityPerUnitLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QuantityPerUnitLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.QuantityPerUnitLabel.Location = New System.Drawing.Point(110, 165)
        Me.QuantityPerUnitLabel.Name = "QuantityPerUnitLabel"
        Me.QuantityPerUnitLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.QuantityPerUnitLabel.Size = New System.Drawing.Size(115, 19)
        Me.QuantityPerUnitLabel.TabIndex = 209
        Me.QuantityPerUnitLabel.Text = "Quantity Per Unit:"
        '
        'UnitPrice_txt
        '
        Me.UnitPrice_txt.AcceptsReturn = True
        Me.UnitPrice_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitPrice_txt.AutoSize = False
        Me.UnitPrice_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitPrice_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UnitPrice_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.UnitPrice"))
        Me.UnitPrice_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPrice_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitPrice_txt.Location = New System.Drawing.Point(230, 190)
        Me.UnitPrice_txt.MaxLength = 0
        Me.UnitPrice_txt.Multiline = True
        Me.UnitPrice_txt.Name = "UnitPrice_txt"
        Me.UnitPrice_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitPrice_txt.Size = New System.Drawing.Size(69, 17)
        Me.UnitPrice_txt.TabIndex = 210
        Me.UnitPrice_txt.Text = ""
        Me.UnitPrice_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitPriceLabel
        '
        Me.UnitPriceLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitPriceLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitPriceLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UnitPriceLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitPriceLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitPriceLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UnitPriceLabel.Location = New System.Drawing.Point(151, 190)
        Me.UnitPriceLabel.Name = "UnitPriceLabel"
        Me.UnitPriceLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitPriceLabel.Size = New System.Drawing.Size(74, 19)
        Me.UnitPriceLabel.TabIndex = 211
        Me.UnitPriceLabel.Text = "Unit Price:"
        '
        'UnitsInStock_txt
        '
        Me.UnitsInStock_txt.AcceptsReturn = True
        Me.UnitsInStock_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitsInStock_txt.AutoSize = False
        Me.UnitsInStock_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitsInStock_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UnitsInStock_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.UnitsInStock"))
        Me.UnitsInStock_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitsInStock_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitsInStock_txt.Location = New System.Drawing.Point(230, 215)
        Me.UnitsInStock_txt.MaxLength = 0
        Me.UnitsInStock_txt.Multiline = True
        Me.UnitsInStock_txt.Name = "UnitsInStock_txt"
        Me.UnitsInStock_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitsInStock_txt.Size = New System.Drawing.Size(69, 17)
        Me.UnitsInStock_txt.TabIndex = 212
        Me.UnitsInStock_txt.Text = ""
        Me.UnitsInStock_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitsInStockLabel
        '
        Me.UnitsInStockLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitsInStockLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitsInStockLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UnitsInStockLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitsInStockLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitsInStockLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UnitsInStockLabel.Location = New System.Drawing.Point(126, 215)
        Me.UnitsInStockLabel.Name = "UnitsInStockLabel"
        Me.UnitsInStockLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitsInStockLabel.Size = New System.Drawing.Size(99, 19)
        Me.UnitsInStockLabel.TabIndex = 213
        Me.UnitsInStockLabel.Text = "Units In Stock:"
        '
        'UnitsOnOrder_txt
        '
        Me.UnitsOnOrder_txt.AcceptsReturn = True
        Me.UnitsOnOrder_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitsOnOrder_txt.AutoSize = False
        Me.UnitsOnOrder_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitsOnOrder_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.UnitsOnOrder_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.UnitsOnOrder"))
        Me.UnitsOnOrder_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitsOnOrder_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.UnitsOnOrder_txt.Location = New System.Drawing.Point(230, 240)
        Me.UnitsOnOrder_txt.MaxLength = 0
        Me.UnitsOnOrder_txt.Multiline = True
        Me.UnitsOnOrder_txt.Name = "UnitsOnOrder_txt"
        Me.UnitsOnOrder_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitsOnOrder_txt.Size = New System.Drawing.Size(69, 17)
        Me.UnitsOnOrder_txt.TabIndex = 214
        Me.UnitsOnOrder_txt.Text = ""
        Me.UnitsOnOrder_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'UnitsOnOrderLabel
        '
        Me.UnitsOnOrderLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.UnitsOnOrderLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.UnitsOnOrderLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.UnitsOnOrderLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.UnitsOnOrderLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UnitsOnOrderLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.UnitsOnOrderLabel.Location = New System.Drawing.Point(123, 240)
        Me.UnitsOnOrderLabel.Name = "UnitsOnOrderLabel"
        Me.UnitsOnOrderLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.UnitsOnOrderLabel.Size = New System.Drawing.Size(102, 19)
        Me.UnitsOnOrderLabel.TabIndex = 215
        Me.UnitsOnOrderLabel.Text = "Units On Order:"
        '
        'ReorderLevel_txt
        '
        Me.ReorderLevel_txt.AcceptsReturn = True
        Me.ReorderLevel_txt.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ReorderLevel_txt.AutoSize = False
        Me.ReorderLevel_txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ReorderLevel_txt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ReorderLevel_txt.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.objProductsDataSet, "Products.ReorderLevel"))
        Me.ReorderLevel_txt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReorderLevel_txt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ReorderLevel_txt.Location = New System.Drawing.Point(230, 264)
        Me.ReorderLevel_txt.MaxLength = 0
        Me.ReorderLevel_txt.Multiline = True
        Me.ReorderLevel_txt.Name = "ReorderLevel_txt"
        Me.ReorderLevel_txt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReorderLevel_txt.Size = New System.Drawing.Size(69, 17)
        Me.ReorderLevel_txt.TabIndex = 216
        Me.ReorderLevel_txt.Text = ""
        Me.ReorderLevel_txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReorderLevelLabel
        '
        Me.ReorderLevelLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ReorderLevelLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.ReorderLevelLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ReorderLevelLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.ReorderLevelLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReorderLevelLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ReorderLevelLabel.Location = New System.Drawing.Point(127, 264)
        Me.ReorderLevelLabel.Name = "ReorderLevelLabel"
        Me.ReorderLevelLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ReorderLevelLabel.Size = New System.Drawing.Size(98, 19)
        Me.ReorderLevelLabel.TabIndex = 217
        Me.ReorderLevelLabel.Text = "Reorder Level:"
        '
        'Discontinued
        '
        Me.Discontinued.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Discontinued.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Discontinued.CheckAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Discontinued.Cursor = System.Windows.Forms.Cursors.Default
        Me.Discontinued.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Discontinued.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Discontinued.Location = New System.Drawing.Point(432, 269)
        Me.Discontinued.Name = "Discontinued"
        Me.Discontinued.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Discontinued.Size = New System.Drawing.Size(24, 24)
        Me.Discontinued.TabIndex = 218
        '
        'DiscontinuedLabel
        '
        Me.DiscontinuedLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DiscontinuedLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.DiscontinuedLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DiscontinuedLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.DiscontinuedLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DiscontinuedLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DiscontinuedLabel.Location = New System.Drawing.Point(332, 264)
        Me.DiscontinuedLabel.Name = "DiscontinuedLabel"
        Me.DiscontinuedLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DiscontinuedLabel.Size = New System.Drawing.Size(92, 19)
        Me.DiscontinuedLabel.TabIndex = 219
        Me.DiscontinuedLabel.Text = "Discontinued:"
        '
        'CategoryID
        '
        Me.CategoryID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CategoryID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.CategoryID.Cursor = System.Windows.Forms.Cursors.Default
        Me.CategoryID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CategoryID.Location = New System.Drawing.Point(230, 140)
        Me.CategoryID.Name = "CategoryID"
        Me.CategoryID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CategoryID.Size = New System.Drawing.Size(123, 22)
        Me.CategoryID.TabIndex = 220
        '
        'CategoryLabel
        '
        Me.CategoryLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CategoryLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.CategoryLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.CategoryLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.CategoryLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CategoryLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CategoryLabel.Location = New System.Drawing.Point(157, 140)
        Me.CategoryLabel.Name = "CategoryLabel"
        Me.CategoryLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CategoryLabel.Size = New System.Drawing.Size(68, 19)
        Me.CategoryLabel.TabIndex = 221
        Me.CategoryLabel.Text = "Category:"
        '
        'SupplierID
        '
        Me.SupplierID.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SupplierID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SupplierID.Cursor = System.Windows.Forms.Cursors.Default
        Me.SupplierID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SupplierID.Location = New System.Drawing.Point(230, 116)
        Me.SupplierID.Name = "SupplierID"
        Me.SupplierID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SupplierID.Size = New System.Drawing.Size(219, 22)
        Me.SupplierID.TabIndex = 222
        '
        'SupplierLabel
        '
        Me.SupplierLabel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.SupplierLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.SupplierLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SupplierLabel.Cursor = System.Windows.Forms.Cursors.Default
        Me.SupplierLabel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SupplierLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.SupplierLabel.Location = New System.Drawing.Point(161, 116)
        Me.SupplierLabel.Name = "SupplierLabel"
        Me.SupplierLabel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SupplierLabel.Size = New System.Drawing.Size(64, 19)
        Me.SupplierLabel.TabIndex = 223
        Me.SupplierLabel.Text = "Supplier:"
        '
        'FormHeader_
        '
        Me.FormHeader_.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FormHeader_.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FormHeader_.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FormHeader_.Location = New System.Drawing.Point(1, 0)
        Me.FormHeader_.Name = "FormHeader_"
        Me.FormHeader_.Size = New System.Drawing.Size(588, 60)
        Me.FormHeader_.TabIndex = 199
        Me.FormHeader_.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AsOf
        '
        Me.AsOf.BackColor = System.Drawing.Color.Transparent
        Me.AsOf.Font = New System.Drawing.Font("Arial Narrow", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AsOf.Location = New System.Drawing.Point(391, 308)
        Me.AsOf.Name = "AsOf"
        Me.AsOf.Size = New System.Drawing.Size(112, 16)
        Me.AsOf.TabIndex = 210
        Me.AsOf.Text = "As of "
        Me.AsOf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnGetData
        '
        Me.btnGetData.Image = CType(resources.GetObject("btnGetData.Image"), System.Drawing.Image)
        Me.btnGetData.Location = New System.Drawing.Point(502, 315)
        Me.btnGetData.Name = "btnGetData"
        Me.btnGetData.Size = New System.Drawing.Size(32, 32)
        Me.btnGetData.TabIndex = 212
        '
        'Products
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(527, 345)
        Me.Controls.Add(Me.SupplierLabel)
        Me.Controls.Add(Me.CategoryLabel)
        Me.Controls.Add(Me.DiscontinuedLabel)
        Me.Controls.Add(Me.ReorderLevelLabel)
        Me.Controls.Add(Me.UnitsOnOrderLabel)
        Me.Controls.Add(Me.UnitsInStockLabel)
        Me.Controls.Add(Me.UnitPriceLabel)
        Me.Controls.Add(Me.QuantityPerUnitLabel)
        Me.Controls.Add(Me.ProductNameLabel)
        Me.Controls.Add(Me.ProductIDLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.ProductID_txt)
        Me.Controls.Add(Me.ProductName_)
        Me.Controls.Add(Me.QuantityPerUnit_txt)
        Me.Controls.Add(Me.UnitPrice_txt)
        Me.Controls.Add(Me.UnitsInStock_txt)
        Me.Controls.Add(Me.UnitsOnOrder_txt)
        Me.Controls.Add(Me.ReorderLevel_txt)
        Me.Controls.Add(Me.Discontinued)
        Me.Controls.Add(Me.CategoryID)
        Me.Controls.Add(Me.SupplierID)
        Me.Controls.Add(Me.btnNavFirst)
        Me.Controls.Add(Me.lblNavLocation)
        Me.Controls.Add(Me.btnNavLast)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnUpdate)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnNavPrev)
        Me.Controls.Add(Me.btnNavNext)
        Me.Controls.Add(Me.btnGetData)
        Me.Controls.Add(Me.AsOf)
        Me.Controls.Add(Me.FormHeader_)
        Me.Name = "Products"
        Me.Text = "Products"
        CType(Me.objProductsDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
