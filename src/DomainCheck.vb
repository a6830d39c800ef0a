''' <summary>
''' Probes the site with one download when the form loads. If that download throws, it warns with a
''' message box naming the site, and then the form closes itself.
''' </summary>
Public Class DomainCheck

    Private Sub DomainCheck_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Using client As New Net.WebClient
                client.DownloadString(Form1.rebrandsite)
            End Using
        Catch ex As Exception
            MsgBox(String.Format("{0} cannot be reached at the moment.{1}Please check your internet connection.", Form1.wsite, vbCrLf), , Form1.appname)
        End Try
        ' Runs whether the download succeeded or failed.
        Close()
    End Sub
End Class
