''' <summary>
''' Serves as the application's menu window. Each click on the products menu item creates and shows
''' a separate, non-modal Products form, so several can be open at once. The exit button ends the
''' whole application, and the about item shows a fixed message box.
''' </summary>
Public Class FormMenu

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub MfrmProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MfrmProducts.Click
        Dim openform As New Products
        openform.Show()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Application.Exit()
    End Sub

    Private Sub Menuabout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Menuabout.Click
        MessageBox.Show("Converted by Rensara.us ANETVBW - web service Version 1.1.1213", "about")
    End Sub

    Private Sub FormMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
