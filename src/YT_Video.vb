Public Class YT_Video

    Private Sub YT_Video_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.Navigate(Form1.rebrandsite & "/videos.php")
    End Sub

    Private Sub YT_Video_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Form1 hid itself when it opened this window.
        Form1.Show()
    End Sub
End Class
