''' <summary>
''' Shows the site's extras page in an embedded browser on load.
''' </summary>
Public Class ExtrasForm

    Private Sub ExtrasForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(Form1.rebrandsite & "/extras.php")
    End Sub
End Class
