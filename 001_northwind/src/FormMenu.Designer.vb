Partial Class FormMenu
    Inherits System.Windows.Forms.Form

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents MenuForm As System.Windows.Forms.MenuItem
    Friend WithEvents cmdExit As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MfrmProducts As System.Windows.Forms.MenuItem
    Friend WithEvents MenuHelp As System.Windows.Forms.MenuItem
    Friend WithEvents Menuabout As System.Windows.Forms.MenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu
        Me.MenuForm = New System.Windows.Forms.MenuItem
        Me.MfrmProducts = New System.Windows.Forms.MenuItem
        Me.cmdExit = New System.Windows.Forms.MenuItem
        Me.MenuHelp = New System.Windows.Forms.MenuItem
        Me.Menuabout = New System.Windows.Forms.MenuItem
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuForm, Me.MenuHelp})
        '
        'MenuForm
        '
        Me.MenuForm.Index = 0
        Me.MenuForm.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MfrmProducts, Me.cmdExit})
        Me.MenuForm.Text = "Form"
        '
        'MfrmProducts
        '
        Me.MfrmProducts.Index = 0
        Me.MfrmProducts.Text = "Products"
        '
        'cmdExit
        '
        Me.cmdExit.Index = 1
        Me.cmdExit.Text = "Exit"
        '
        'MenuHelp
        '
        Me.MenuHelp.Index = 1
        Me.MenuHelp.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.Menuabout})
        Me.MenuHelp.Text = "Help"
        '
        'Menuabout
        '
        Me.Menuabout.Index = 0
        Me.Menuabout.Text = "about"
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 232)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PLEASE NOTE: not all routines are included when ANETVBW is in trial mode. To set " & _
            "up rensarawebservice you need to run the self-extracted file c:\AccessToVB7W_n" & _
            "orthwind\rensaraws_for_aspnet1.exe for ASP .NET 1.x into your c:\inetpub\wwwroo" & _
            "t\rensarawebservice folder. You also need to change the folder properties of t" & _
            "his folder for the web service. "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Desktop
        Me.Label2.Location = New System.Drawing.Point(248, 248)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(168, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "© 2004-2008 Rensara.us."
        '
        'FormMenu
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(432, 273)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Menu = Me.MainMenu1
        Me.Name = "FormMenu"
        Me.Text = "northwind Menu- web service"
        Me.ResumeLayout(False)

    End Sub

End Class
