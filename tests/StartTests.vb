''' <summary>
''' Starts the main form from a clean registry and checks the order of the dialogs it raises. Its
''' trial limits are checked too: disabled buttons and a running timer. It also checks that the
''' domain probe stays silent when the site answers and shows its warning when the site cannot be
''' reached.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub FirstStartShowsUpdateThenTheTrialLimits()
        Ui.Run(
            Sub()
                ' A cleared registry makes this a first start.
                Ui.ClearRegistry()
                Dim main As solveno.Form1 = Ui.Forms.Form1
                Dim closer As New Timer With {.Interval = 300, .Enabled = True}
                ' The Update window is noted in Shown and closed, so its place among the dialogs
                ' can be checked.
                AddHandler closer.Tick,
                    Sub()
                        If Ui.Forms.UpdateForm.Visible Then
                            Ui.Shown.Add("Update")
                            Ui.Forms.UpdateForm.Close()
                        End If
                    End Sub
                main.Show()
                Assert.Equal(5, Ui.Shown.Count)
                Assert.Contains(main.wsite & " cannot be reached", Ui.Shown(0))
                Assert.Equal("Update", Ui.Shown(1))
                Assert.Contains("This is a Trial Version", Ui.Shown(2))
                ' The input box receives Ui.Answer, which is rejected as a serial.
                Assert.Contains("invalid serial number", Ui.Shown(3))
                Assert.Contains("You must run Update", Ui.Shown(4))
                ' The first start records FirstRun as "True".
                Assert.Equal("True", Registry.CurrentUser.OpenSubKey("Software\SOLVENO\Settings").GetValue("FirstRun"))
                Assert.False(main.ToolStripButton3.Enabled Or main.ToolStripButton6.Enabled Or main.ToolStripButton7.Enabled)
                Assert.True(main.Timer2.Enabled)
                ' The trial timer runs every 900000 ms, which is 15 minutes.
                Assert.Equal(900000, main.Timer2.Interval)
                main.Timer2.Stop()

                Ui.Shown.Clear()
                ' A second start with FirstRun already set skips Update.
                Dim again As New solveno.Form1
                again.Show()
                again.Timer2.Stop()
                Assert.DoesNotContain("Update", Ui.Shown)
                Assert.Contains("This is a Trial Version", Ui.Shown(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub DomainCheckClosesAndTellsWhenTheSiteCannotBeReached()
        Ui.Run(
            Sub()
                ' Binding to port 0 borrows a free loopback port. The port is then released so the
                ' HttpListener can take it.
                Dim port As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
                port.Start()
                Ui.Forms.Form1.rebrandsite = "http://127.0.0.1:" & CType(port.LocalEndpoint, Net.IPEndPoint).Port
                port.Stop()
                Dim site As New Net.HttpListener
                site.Prefixes.Add(Ui.Forms.Form1.rebrandsite & "/")
                site.Start()
                ' Exactly one request gets an empty response, so the download succeeds.
                site.BeginGetContext(Sub(request) site.EndGetContext(request).Response.Close(), Nothing)
                Dim check As solveno.DomainCheck = Ui.Forms.DomainCheck
                check.Show()
                Assert.True(check.IsDisposed)
                Assert.Empty(Ui.Shown)

                ' With the listener closed, the port refuses connections and the download throws.
                site.Close()
                check = Ui.Forms.DomainCheck
                check.Show()
                Assert.True(check.IsDisposed)
                Assert.Equal(Ui.Forms.Form1.wsite & " cannot be reached at the moment." & vbCrLf & "Please check your internet connection.", Assert.Single(Ui.Shown))
            End Sub)
    End Sub
End Class
