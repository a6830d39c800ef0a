''' <summary>
''' Checks that the videos window hides the main form until it closes, and that each Extras click
''' replaces the earlier window.
''' </summary>
Public Class WindowTests
    <Fact>
    Public Sub VideosHidesTheMainWindowUntilItCloses()
        Ui.Run(
            Sub()
                ' Presetting FirstRun skips the first-start Update window.
                Registry.CurrentUser.CreateSubKey("Software\SOLVENO\Settings").SetValue("FirstRun", "True")
                IO.File.WriteAllText(Ui.ChannelList, Ui.Channels)
                Dim main As solveno.Form1 = Ui.Forms.Form1
                main.ByCategoryToolStripMenuItem.PerformClick()
                main.ToolStripButton3.PerformClick()
                Assert.True(Ui.Forms.YT_Video.Visible)
                Assert.False(main.Visible)
                ' After the videos window opens, the tree shows country groups instead of the
                ' category grouping clicked before.
                Assert.Equal("France", main.TreeView1.Nodes(0).Text)

                Ui.Forms.YT_Video.Close()
                Assert.True(main.Visible)
                main.Timer2.Stop()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExtrasOpensAFreshWindowEachClick()
        Ui.Run(
            Sub()
                Dim main As solveno.Form1 = Ui.Forms.Form1
                main.ToolStripButton7.PerformClick()
                Dim first As solveno.ExtrasForm = Ui.Forms.ExtrasForm
                Assert.True(first.Visible)
                Assert.Equal("Extras", first.Text)

                main.ToolStripButton7.PerformClick()
                ' The second click disposes of the first window and shows a new one.
                Assert.True(first.IsDisposed)
                Assert.True(Ui.Forms.ExtrasForm.Visible)
                Assert.Equal("Extras", Ui.Forms.ExtrasForm.Text)
            End Sub)
    End Sub
End Class
