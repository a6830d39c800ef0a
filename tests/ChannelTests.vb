''' <summary>
''' Drives the main form on a test thread through Ui.Run, using the four-channel list in
''' Ui.Channels. These tests cover downloading the list, grouping and filtering it, playing a
''' selected channel after the splash, and storing faves in the registry. Each test writes its own
''' list when it needs one, because Ui.Run deletes the list after every test.
''' </summary>
Public Class ChannelTests
    ''' <summary>The tree as text: each group, then its channels.</summary>
    Private Shared Function Describe(ByVal tree As TreeView) As String
        ' Group nodes are joined with "; " and each group's channels with ", ". For example, it
        ' gives "France: C Info; UK: A Sport, B News".
        Return String.Join("; ", tree.Nodes.Cast(Of TreeNode).Select(Function(group) group.Text & ": " & String.Join(", ", group.Nodes.Cast(Of TreeNode).Select(Function(channel) channel.Text))))
    End Function

    <Fact>
    Public Sub UpdateSavesTheListAndKeepsItWhenTheDownloadFails()
        Ui.Run(
            Sub()
                ' A fresh temporary directory serves as the site. Its file URI lets UpdateForm
                ' read "<site>/channels.xml" from disk.
                Dim site As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
                IO.File.WriteAllText(IO.Path.Combine(site, "channels.xml"), Ui.Channels)
                Ui.Forms.Form1.rebrandsite = New Uri(site).AbsoluteUri
                Ui.Forms.UpdateForm.Show()
                ' Ui.Channels holds four channel elements, so the label and the saved copy both
                ' count 4.
                Assert.Equal("4 channels downloaded.", Ui.Forms.UpdateForm.Label1.Text)
                Assert.Equal(4, XDocument.Load(Ui.ChannelList).Root.Elements("channel").Count)

                Ui.Forms.UpdateForm.Close()
                ' The "gone" subdirectory does not exist, so loading the list throws.
                Ui.Forms.Form1.rebrandsite = New Uri(IO.Path.Combine(site, "gone")).AbsoluteUri
                Ui.Forms.UpdateForm.Show()
                Assert.StartsWith("The channel list could not be downloaded.", Ui.Forms.UpdateForm.Label1.Text)
                ' The copy saved by the first run is still there, because Save only runs after
                ' Load succeeds.
                Assert.Equal(4, XDocument.Load(Ui.ChannelList).Root.Elements("channel").Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheMenusGroupAndFilterTheChannels()
        Ui.Run(
            Sub()
                Dim main As solveno.Form1 = Ui.Forms.Form1
                main.ByCountryToolStripMenuItem.PerformClick()
                ' No list file exists yet, so the tree stays empty and a single dialog asks for
                ' Update.
                Assert.Empty(main.TreeView1.Nodes)
                Assert.Contains("You must run Update", Assert.Single(Ui.Shown))

                IO.File.WriteAllText(Ui.ChannelList, Ui.Channels)
                main.ByCountryToolStripMenuItem.PerformClick()
                ' Groups and channels come out sorted. D Hits is missing because its type is
                ' radio, not tv.
                Assert.Equal("France: C Info; UK: A Sport, B News", Describe(main.TreeView1))
                ' Nodes(1) is UK and its first child is A Sport. Channel nodes carry their URL in
                ' Tag, while group nodes carry none.
                Assert.Equal("http://a.test/sport", main.TreeView1.Nodes(1).Nodes(0).Tag)
                Assert.Null(main.TreeView1.Nodes(1).Tag)
                main.ByCategoryToolStripMenuItem.PerformClick()
                Assert.Equal("News: B News, C Info; Sport: A Sport", Describe(main.TreeView1))
                main.ByCountryToolStripMenuItem1.PerformClick()
                ' ByCountryToolStripMenuItem1 lists only the radio channel.
                Assert.Equal("UK: D Hits", Describe(main.TreeView1))
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectingAChannelShowsTheSplashThenPlaysIt()
        Ui.Run(
            Sub()
                IO.File.WriteAllText(Ui.ChannelList, Ui.Channels)
                Dim main As solveno.Form1 = Ui.Forms.Form1
                main.rebrandsite = "http://site.test"
                ' The wait before a channel plays is shortened to 500 ms.
                main.Timer1.Interval = 500
                ' Mono's TreeView raises AfterSelect only once its handle exists.
                Dim handle As IntPtr = main.TreeView1.Handle
                ' This gives France: C Info, then UK: A Sport, B News.
                main.DisplayChannels("country", "tv")
                Dim during As String = Nothing
                Dim watcher As New Timer With {.Interval = 100, .Enabled = True}
                ' Every 100 ms the player's URL is sampled, and only the first value seen is kept,
                ' so the splash URL is caught.
                AddHandler watcher.Tick, Sub() during = If(during, main.AxWindowsMediaPlayer1.URL)
                main.TreeView1.SelectedNode = main.TreeView1.Nodes(0).Nodes(0)
                ' During the wait the player shows the site's connect.gif.
                Assert.Equal("http://site.test/online/connect.gif", during)
                ' Once the wait ends, the selected channel's URL plays.
                Assert.Equal("http://c.test/info", main.AxWindowsMediaPlayer1.URL)

                ' Selecting a group node leaves the playing channel unchanged.
                main.TreeView1.SelectedNode = main.TreeView1.Nodes(1)
                Assert.Equal("http://c.test/info", main.AxWindowsMediaPlayer1.URL)

                ' A channel picked during the splash wait is the one that plays.
                Dim picker As New Timer With {.Interval = 200, .Enabled = True}
                AddHandler picker.Tick,
                    Sub()
                        ' Stopping the timer here makes it fire only once.
                        picker.Stop()
                        main.TreeView1.SelectedNode = main.TreeView1.Nodes(1).Nodes(0)
                    End Sub
                ' Selecting B News starts a 500 ms wait. The picker then picks A Sport at 200 ms,
                ' within that wait.
                main.TreeView1.SelectedNode = main.TreeView1.Nodes(1).Nodes(1)
                Assert.Equal("http://a.test/sport", main.AxWindowsMediaPlayer1.URL)
            End Sub)
    End Sub

    <Fact>
    Public Sub FavesAddViewAndRemoveTheSelectedChannel()
        Ui.Run(
            Sub()
                ' With the registry cleared, there are no faves yet.
                Ui.ClearRegistry()
                IO.File.WriteAllText(Ui.ChannelList, Ui.Channels)
                Dim main As solveno.Form1 = Ui.Forms.Form1
                main.Timer1.Interval = 100
                ' Mono's TreeView raises AfterSelect only once its handle exists.
                Dim handle As IntPtr = main.TreeView1.Handle
                main.ViewTheFavesToolStripMenuItem.PerformClick()
                main.AddSelectedTrackToFavesToolStripMenuItem.PerformClick()
                ' Viewing empty faves and adding with nothing selected each raise exactly one
                ' dialog, in that order.
                Assert.Equal(2, Ui.Shown.Count)
                Assert.Contains("You must add some channels to the faves", Ui.Shown(0))
                Assert.Contains("You must select a channel", Ui.Shown(1))

                main.DisplayChannels("country", "tv")
                ' Nodes(1).Nodes(1) is B News.
                main.TreeView1.SelectedNode = main.TreeView1.Nodes(1).Nodes(1)
                main.AddSelectedTrackToFavesToolStripMenuItem.PerformClick()
                ' A fave is stored as a registry value named after the channel, with its URL as
                ' the data.
                Assert.Equal("http://b.test/news", Registry.CurrentUser.OpenSubKey("Software\SOLVENO\Faves\").GetValue("B News"))
                ' The tree is cleared first, so the faves view has to rebuild it.
                main.TreeView1.Nodes.Clear()
                main.ViewTheFavesToolStripMenuItem.PerformClick()
                Assert.Equal("B News", Assert.Single(main.TreeView1.Nodes.Cast(Of TreeNode)).Text)
                Assert.Equal("http://b.test/news", main.TreeView1.Nodes(0).Tag)

                main.TreeView1.SelectedNode = main.TreeView1.Nodes(0)
                main.RemoveSelectedFromFavesToolStripMenuItem.PerformClick()
                Assert.Empty(main.TreeView1.Nodes)
                ' Removing a fave deletes both the node and its registry value.
                Assert.Empty(Registry.CurrentUser.OpenSubKey("Software\SOLVENO\Faves\").GetValueNames())

                main.DisplayChannels("country", "tv")
                main.TreeView1.SelectedNode = main.TreeView1.Nodes(1).Nodes(1)
                ' B News is no longer a fave, so removing it raises a third dialog.
                main.RemoveSelectedFromFavesToolStripMenuItem.PerformClick()
                Assert.Contains("You must select a faves channel", Ui.Shown(2))
            End Sub)
    End Sub
End Class
