' Runs the main window of a TV and radio player. On load it shows DomainCheck, shows UpdateForm on
' the first start, loads two web pages from the configured site and checks for a stored serial,
' then lists the channels read from channels.xml. Choosing a channel plays a splash clip and then
' the channel URL; a DoEvents loop holds the handler until Timer1_Tick sets splashdone. Favourites
' are name/URL values under the per-user registry key Software\<appname>\Faves and are shown by
' showfaves. Without a serial, Timer2 closes the program after a fixed time.
Imports Microsoft.Win32
Public Class Form1
    Public trial As Boolean = True
    Public curver As String = ""
    ''' <summary>
    ''' Starts True so that no splash wait is pending until a channel is chosen.
    ''' </summary>
    Dim splashdone As Boolean = True
    ''' <summary>
    ''' Read from the app.config key "wsite"; the two-argument If falls back to the literal when the
    ''' setting is missing. Site URLs and the text of messages are built from it.
    ''' </summary>
    Public wsite As String = If(ConfigurationManager.AppSettings("wsite"), "tvchannels.example")
    ''' <summary>
    ''' Declared without a type, so it is an Object. Load assigns it again from wsite, and all
    ''' navigation and Process.Start calls use it.
    ''' </summary>
    Public rebrandsite = wsite
    Public appname As String = "SOLVENO"
    Public sn As String = "SERIAL_NUMBER_PLACEHOLDER"


    ''' <summary>
    ''' End stops the whole process, so closing this form also ends any other open forms, such as
    ''' YT_Video.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        End
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DomainCheck.Show()
        rebrandsite = wsite
        Try
            ' CreateSubKey opens the key or creates it, so the reads below never meet a missing
            ' key.
            Dim key As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(String.Format("Software\{0}\Settings", appname), RegistryKeyPermissionCheck.ReadWriteSubTree)
            ' FirstRun is stored as the string "True", and this comparison relies on VB converting
            ' that string to Boolean. A missing value returns the default False, so UpdateForm is
            ' shown.
            If (key.GetValue("FirstRun", False) = False) Then
                UpdateForm.Show()
                ' Holds Load until UpdateForm is hidden. FirstRun is written only after that, so
                ' if the program ends during this wait the form appears again at the next start.
                While UpdateForm.Visible
                    Application.DoEvents()
                End While
                key.SetValue("FirstRun", "True", RegistryValueKind.String)
            End If
            key.Close()
            key = Nothing

            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.IsWebBrowserContextMenuEnabled = False

            WebBrowser3.ScriptErrorsSuppressed = True
            WebBrowser3.IsWebBrowserContextMenuEnabled = False

            WebBrowser1.Navigate(rebrandsite & "/tvpc_url.php")
            WebBrowser3.Navigate(rebrandsite & "/banners.php")

            Dim answer As String = ""
            Dim serialcheck As String = ""
            Dim key2 As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(String.Format("Software\{0}\Settings", appname), RegistryKeyPermissionCheck.ReadWriteSubTree)
            ' A missing Serial value reads as "Trial". Once any serial is stored, the whole prompt
            ' is skipped on later starts.
            If key2.GetValue("Serial", "Trial") = "Trial" Then
                If serialcheck = sn Then trial = False
                If trial = True Then
                    answer = InputBox(String.Format("This is a Trial Version of {0}{1}To activate the Full Version, enter your serial number below. To obtain the serial number, please visit {2}", appname, vbCr, wsite), appname)
                    If answer = sn Then
                        key2.SetValue("Serial", sn, RegistryValueKind.String)
                        trial = False
                    Else
                        MsgBox(String.Format("You have entered an invalid serial number!{0}{0}Please check the number again. Note there should{0}be no spaces before and/or after the serial number.{0}Please visit {1} for a valid number.", vbCrLf, wsite), , appname)
                        ' 900000 ms is 15 minutes (900000 / 60000), which matches the Timer2_Tick
                        ' message. Serial is not written here, so the prompt returns at the next
                        ' start.
                        Timer2.Interval = 900000
                        Timer2.Enabled = True
                        Timer2.Start()
                        ' Disables the video form, live sports and extras buttons for this session
                        ' only.
                        ToolStripButton3.Enabled = False
                        ToolStripButton6.Enabled = False
                        ToolStripButton7.Enabled = False
                    End If
                End If
            End If
            key2.Close()
            key2 = Nothing
        Catch ex As Exception
            ' Catches registry, dialog and navigation failures; the channel list below still loads
            ' afterwards.
            MsgBox(String.Format("Error: {0}{1}", ex.Message, ControlChars.Cr))
        End Try
        DisplayChannels("country", "tv")

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        YT_Video.Show()
        Me.Hide()
        ' Rebuilds the default country view while this form is hidden.
        DisplayChannels("country", "tv")
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        UpdateForm.Show()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Process.Start(rebrandsite & "/live_sports.php")
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Stopping first makes the expiry run only once. Disabling the form and clearing the
        ' player URL stop input and playback while the message is open.
        Timer2.Stop()
        Me.Enabled = False
        AxWindowsMediaPlayer1.URL = ""
        MsgBox(String.Format("This trial version has exceeded the 15 minuite limit.{0}Please visit {1} to obtain a valid license key!", vbCrLf, wsite), , appname)
        ' Close raises Form1_FormClosed, which ends the program.
        Close()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Closing the visible default instance makes the next access create a new one, so Show
        ' opens a fresh window.
        If ExtrasForm.Visible = True Then ExtrasForm.Close()
        ExtrasForm.Text = "Extras"
        ExtrasForm.Show()
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' Group nodes built by DisplayChannels carry no Tag, so channelpt is Nothing. VB compares
        ' Nothing as equal to "", so selecting a group does nothing. Me.Tag keeps the last choice.
        Dim channelpt As String = TreeView1.SelectedNode.Tag
        Me.Tag = channelpt
        If channelpt <> "" Then
            ' Reset before starting Timer1, so the loop below waits the full interval.
            splashdone = False
            Timer1.Start()
            AxWindowsMediaPlayer1.Visible = True
            AxWindowsMediaPlayer1.URL = rebrandsite & "/online/connect.gif"
            ' Busy-waits until Timer1_Tick sets splashdone. This lets the connect.gif splash play
            ' for the Timer1 interval (6000 ms, so 6 s) before the channel URL replaces it.
            While splashdone = False
                Application.DoEvents()
            End While
            ' A channel picked during the wait has already replaced the splash; it is not overwritten.
            If AxWindowsMediaPlayer1.URL = rebrandsite & "/online/connect.gif" Then AxWindowsMediaPlayer1.URL = channelpt
        End If


    End Sub

    Private Sub LinkLabel1_LinkClicked_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub AddSelectedTrackToFavesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSelectedTrackToFavesToolStripMenuItem.Click
        Try
            ' With nothing selected, SelectedNode is Nothing and this line throws into the catch.
            ' A group node throws at Tag.ToString instead. Names of one character are ignored.
            If TreeView1.SelectedNode.Text.Length > 1 Then
                Dim key1 As RegistryKey = My.Computer.Registry.CurrentUser.CreateSubKey(String.Format("Software\{0}\Faves\", appname), RegistryKeyPermissionCheck.ReadWriteSubTree)
                ' Writes only when the stored URL differs, so adding the same channel again leaves
                ' the tree unchanged. Otherwise the tree switches to the faves view.
                If key1.GetValue(TreeView1.SelectedNode.Text, "") <> TreeView1.SelectedNode.Tag.ToString Then
                    key1.SetValue(TreeView1.SelectedNode.Text, TreeView1.SelectedNode.Tag.ToString)
                    TreeView1.Nodes.Clear()
                    TreeView1.Refresh()
                    showfaves()
                End If
                key1.Close()
            End If
        Catch ex As Exception
            MsgBox(String.Format("You must select a channel before you can{0}add it to faves", vbCrLf), , appname)
        End Try
    End Sub

    Private Sub RemoveSelectedFromFavesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveSelectedFromFavesToolStripMenuItem.Click
        Try
            If TreeView1.SelectedNode.Text.Length > 1 Then
                Dim key1 As RegistryKey = My.Computer.Registry.CurrentUser
                ' OpenSubKey returns Nothing when no faves key exists, and DeleteValue throws for
                ' a name that is not stored. Both cases reach the catch and its message.
                Dim key As RegistryKey = key1.OpenSubKey(String.Format("Software\{0}\Faves\", appname), True)
                key.DeleteValue(TreeView1.SelectedNode.Text)
                TreeView1.Nodes.Clear()
                TreeView1.Refresh()
                showfaves()
                key.Close()
                key1 = Nothing
            End If
        Catch ex As Exception
            MsgBox(String.Format("You must select a faves channel before you can{0}delete it from faves", vbCrLf), , appname)
        End Try
    End Sub

    Private Sub ViewTheFavesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewTheFavesToolStripMenuItem.Click
        showfaves()
    End Sub
    Public Sub showfaves()
        Try
            ' Opened read-only. With no Faves key, key is Nothing and GetValueNames throws, which
            ' shows the message. An existing but empty key just leaves the tree empty.
            Dim key As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey(String.Format("Software\{0}\Faves\", appname))
            Dim values() As String = key.GetValueNames()
            TreeView1.Nodes.Clear()
            TreeView1.Refresh()
            For i As Integer = 0 To values.Length() - 1
                ' Each value name becomes a top-level node, and its data becomes the Tag that
                ' TreeView1_AfterSelect plays.
                TreeView1.Nodes.Add(values(i)).Tag = key.GetValue(values(i))
                Application.DoEvents()
            Next
            key.Close()
        Catch ex As Exception
            MsgBox(String.Format("You must add some channels to the faves{0}before you can view them", vbCrLf), , appname)
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel6_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Process.Start(e.Link.LinkData)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Process.Start(rebrandsite)
    End Sub

    Private Sub ByCountryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByCountryToolStripMenuItem.Click
        DisplayChannels("country", "tv")
    End Sub

    Private Sub ByCategoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByCategoryToolStripMenuItem.Click
        DisplayChannels("category", "tv")
    End Sub

    Private Sub ByCountryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ByCountryToolStripMenuItem1.Click
        DisplayChannels("country", "radio")
    End Sub

    ''' <summary>
    ''' Fills the tree from the channel list that Update saved: the channels of one media type
    ''' ("tv" or "radio"), grouped by the attribute sortby names, each tagged with its URL.
    ''' </summary>
    Public Sub DisplayChannels(ByVal sortby As String, ByVal media As String)
        TreeView1.Nodes.Clear()
        Try
            ' Sorting by the group attribute and then by name adds the groups alphabetically, with
            ' each group's channels in name order. A missing file, bad XML, or a matching channel
            ' without the sortby attribute throws into the catch.
            Dim channels = From c In XDocument.Load(IO.Path.Combine(Application.StartupPath, "channels.xml")).Root.Elements("channel") _
                           Where c.@type = media Order By c.Attribute(sortby).Value, c.@name
            For Each c In channels
                Dim group As String = c.Attribute(sortby).Value
                ' The group text is also the node key, so ContainsKey finds it. For example,
                ' type="tv" country="X" name="N" url="u" with sortby "country" gives a node keyed
                ' "X" with a child "N" tagged "u".
                If Not TreeView1.Nodes.ContainsKey(group) Then TreeView1.Nodes.Add(group, group)
                TreeView1.Nodes(group).Nodes.Add(c.@name).Tag = c.@url
            Next
        Catch ex As Exception
            ' Removes any groups already added before the failure.
            TreeView1.Nodes.Clear()
            MsgBox(String.Format("You must run Update to download the channel list{0}before you can view the channels", vbCrLf), , appname)
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stopping makes Timer1 fire once per selection, and setting splashdone releases the wait
        ' loop in TreeView1_AfterSelect.
        Timer1.Stop()
        splashdone = True
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Opens the site root through the shell, normally in the default browser.
        Process.Start(rebrandsite)
    End Sub
End Class
