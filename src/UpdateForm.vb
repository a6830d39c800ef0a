Public Class UpdateForm

    Private Sub UpdateForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is saved only once it has been read in full, so a failed download leaves the
        ' old list in place.
        Try
            Dim channels As XDocument = XDocument.Load(Form1.rebrandsite & "/channels.xml")
            channels.Save(IO.Path.Combine(Application.StartupPath, "channels.xml"))
            Label1.Text = String.Format("{0} channels downloaded.", channels.Root.Elements("channel").Count)
        Catch ex As Exception
            Label1.Text = String.Format("The channel list could not be downloaded.{0}{1}", vbCrLf, ex.Message)
        End Try
    End Sub
End Class
