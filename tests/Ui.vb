<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helper. Runs a test's steps on a new thread, where the program's default forms
''' (My.Forms) start fresh, and answers every modal dialog that opens there: it notes the
''' dialog's text in Shown, types Answer into an input box and presses the default button.
''' </summary>
Friend Module Ui
    Friend ReadOnly Shown As New List(Of String)
    Friend Const Answer As String = "not the serial"
    Friend Const Channels As String = "<channels>" &
        "<channel name=""B News"" country=""UK"" category=""News"" type=""tv"" url=""http://b.test/news""/>" &
        "<channel name=""A Sport"" country=""UK"" category=""Sport"" type=""tv"" url=""http://a.test/sport""/>" &
        "<channel name=""C Info"" country=""France"" category=""News"" type=""tv"" url=""http://c.test/info""/>" &
        "<channel name=""D Hits"" country=""UK"" category=""Music"" type=""radio"" url=""http://d.test/hits""/></channels>"
    Friend ReadOnly ChannelList As String = IO.Path.Combine(Application.StartupPath, "channels.xml")

    Friend ReadOnly Property Forms() As solveno.My.MyProject.MyForms
        Get
            Return solveno.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Forgets every setting and fave the program stored.</summary>
    Friend Sub ClearRegistry()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\SOLVENO", False)
    End Sub

    Friend Sub Run(ByVal steps As Action)
        Dim failure As Exception = Nothing
        Shown.Clear()
        Dim thread As New Threading.Thread(
            Sub()
                Dim answerer As New Timer With {.Interval = 100}
                AddHandler answerer.Tick, AddressOf AnswerDialogs
                answerer.Start()
                Try
                    steps()
                Catch ex As Exception
                    failure = ex
                End Try
                answerer.Dispose()
            End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        IO.File.Delete(ChannelList)
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each dialog As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If dialog.Modal AndAlso dialog.Visible AndAlso dialog.DialogResult = DialogResult.None Then
                ' Mono's message box draws its text itself; an input box shows it in a label.
                Dim text As FieldInfo = dialog.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Shown.Add(If(text IsNot Nothing, CStr(text.GetValue(dialog)), String.Join(" ", dialog.Controls.OfType(Of Label).Select(Function(l) l.Text))))
                For Each box As TextBox In dialog.Controls.OfType(Of TextBox)()
                    box.Text = Answer
                Next
                dialog.AcceptButton.PerformClick()
            End If
        Next
    End Sub
End Module
