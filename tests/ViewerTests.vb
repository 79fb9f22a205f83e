Imports System.Threading
Imports APV

''' <summary>
''' Drives the viewer through its default form instances as a user would, with no person answering
''' dialogs. Folder writes pictures whose widths tell them apart; Open and Click raise the OFD1 and
''' toolbar events through their protected On methods; Shown reads back which picture is up.
''' Answering lets commands that open dialogs run by answering each modal form from a timer. xUnit
''' builds a new instance for each test and calls Dispose after it, so each test reaches new forms.
''' </summary>
Public Class ViewerTests
    Implements IDisposable

    ''' <summary>
    ''' Read once per test instance; after Dispose clears the default instances, the next test's
    ''' read makes a new Frmmain.
    ''' </summary>
    Private ReadOnly main As Frmmain = APV.My.MyProject.Forms.Frmmain

    ''' <summary>
    ''' Each test starts with new default forms. Left to the finalizer, an owned form lays out its
    ''' owner after the owner's font is gone, and the run fails when it unloads.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting a My.Forms default instance to Nothing disposes that form; the owned bar and
        ' Voice go before their owner Frmmain.
        APV.My.MyProject.Forms.bar = Nothing
        APV.My.MyProject.Forms.Voice = Nothing
        APV.My.MyProject.Forms.Frmmain = Nothing
    End Sub

    ''' <summary>
    ''' A new folder holding a PNG for each name, n pixels wide and 1 high for the n-th name.
    ''' </summary>
    Private Shared Function Folder(ParamArray names() As String) As String
        ' A random name gives each test its own folder, so listings see only that test's files.
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(dir)
        For i As Integer = 0 To names.Length - 1
            Using b As New Bitmap(i + 1, 1)
                ' Each file holds PNG data whatever its extension; Pics chooses by extension and
                ' loading reads the content, so "B.jpg" still opens.
                b.Save(IO.Path.Combine(dir, names(i)), Imaging.ImageFormat.Png)
            End Using
        Next
        Return dir
    End Function

    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal e As EventArgs)
        ' NonPublic finds the protected On methods, which raise the event to its handlers as a
        ' real click or key would.
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    ''' <summary>
    ''' Picks the file in OFD1 as the dialog does when its OK button is pressed.
    ''' </summary>
    Private Sub Open(ByVal dir As String, ByVal name As String)
        main.OFD1.FileName = IO.Path.Combine(dir, name)
        ' OnFileOk raises FileOk, so OFD1_FileOk shows the file without the dialog ever opening.
        Raise(main.OFD1, "OnFileOk", New ComponentModel.CancelEventArgs)
    End Sub

    Private Shared Sub Click(ByVal button As String)
        ' Controls is indexed by control name, so button is the Name of a control on bar's pal.
        Raise(APV.My.MyProject.Forms.bar.pal.Controls(button), "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' The width of the shown picture, which tells which of a Folder's pictures it is; 0 for none.
    ''' </summary>
    Private ReadOnly Property Shown As Integer
        Get
            ' Width serves as an id only because Folder made the n-th picture n pixels wide.
            Return If(main.Pic1.Image Is Nothing, 0, main.Pic1.Image.Width)
        End Get
    End Property

    ''' <summary>
    ''' Runs act while a timer answers each dialog that it opens: the answer goes into the dialog's
    ''' text box and its accept button is pressed. Gives back each dialog's message or title.
    ''' </summary>
    Private Shared Function Answering(ByVal answer As String, ByVal act As Action) As List(Of String)
        Dim seen As New List(Of String)
        Using t As New Windows.Forms.Timer With {.Interval = 100}
            AddHandler t.Tick, Sub()
                                   ' Tick runs on this thread; InputBox and MsgBox pump messages
                                   ' while they wait, so it fires while one is open. The forms are
                                   ' copied into an array because pressing accept closes a form
                                   ' and changes OpenForms.
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToArray
                                       ' A form with a private msgbox_text field gives its
                                       ' message; any other form, such as the input box, gives its
                                       ' title.
                                       Dim message = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       seen.Add(If(message Is Nothing, f.Text, message.GetValue(f)))
                                       For Each box As TextBox In f.Controls.OfType(Of TextBox)()
                                           box.Text = answer
                                       Next
                                       f.AcceptButton.PerformClick()
                                   Next
                               End Sub
            t.Start()
            ' act returns only once each dialog it opened has been answered; disposing the timer
            ' then stops it before the list is returned.
            act()
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub ShowingTheWindowShowsTheToolbarAlongItsBottomAndTheMicrophone()
        ' Show raises Load, which gives bar its owner, places it through Frmmain_Move and shows
        ' Voice.
        main.Show()
        Assert.Same(main, APV.My.MyProject.Forms.bar.Owner)
        Assert.Equal(main.Bottom, APV.My.MyProject.Forms.bar.Bottom)
        Assert.True(APV.My.MyProject.Forms.Voice.Visible)
    End Sub

    <Fact>
    Public Sub OpenShowsThePictureWithoutHoldingTheFile()
        Dim dir As String = Folder("a.png", "b.png")
        Open(dir, "b.png")
        Assert.Equal(2, Shown)
        ' With the file held open this delete would fail; it succeeds because ShowPic keeps only a
        ' copy.
        IO.File.Delete(IO.Path.Combine(dir, "b.png"))
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "b.png")))
    End Sub

    <Fact>
    Public Sub NextAndPreviousGoThroughTheFoldersPicturesAndWrap()
        Dim dir As String = Folder("a.png", "B.jpg", "c.gif", "d.txt")
        ' Sorted, the pictures are a, B, c with widths 1, 2, 3, and d.txt is left out; next from c
        ' wraps to a, previous wraps back to c, and previous again gives B.
        Open(dir, "c.gif")
        Click("NEX")
        Assert.Equal(1, Shown)
        Click("PREV")
        Assert.Equal(3, Shown)
        Click("PREV")
        Assert.Equal(2, Shown)
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheFileAndShowsTheNextUntilNoneIsLeft()
        Dim dir As String = Folder("a.png", "b.png")
        ' Deleting b shows a, reached by wrapping b's old index; deleting a then leaves an empty
        ' list, so the picture is cleared.
        Open(dir, "b.png")
        Click("DEL")
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "b.png")))
        Assert.Equal(1, Shown)
        Click("DEL")
        Assert.Empty(IO.Directory.GetFiles(dir))
        Assert.Equal(0, Shown)
    End Sub

    <Fact>
    Public Sub DoubleClickTogglesFullScreen()
        ' A window of its own, never shown and disposed by Using; its border is not None at first,
        ' so two double-clicks go to full screen and back.
        Using window As New Frmmain
            Raise(window.Pic1, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(FormBorderStyle.None, window.FormBorderStyle)
            Assert.Equal(FormWindowState.Maximized, window.WindowState)
            Raise(window.Pic1, "OnDoubleClick", EventArgs.Empty)
            Assert.Equal(FormBorderStyle.Sizable, window.FormBorderStyle)
            Assert.Equal(FormWindowState.Normal, window.WindowState)
        End Using
    End Sub

    <Fact>
    Public Sub RotateTurnsThePictureAQuarter()
        Open(Folder("a.png", "b.png"), "b.png")
        Click("ROTA")
        ' b is 2 by 1, so a quarter turn gives 1 by 2.
        Assert.Equal(New Size(1, 2), main.Pic1.Image.Size)
    End Sub

    <Fact>
    Public Sub SearchShowsTheFirstPictureWhoseNameHoldsTheText()
        Open(Folder("apple.png", "Banana.png", "nano.png"), "apple.png")
        ' Banana sorts before nano and holds "NAN" regardless of case, so the picture of width 2
        ' is shown.
        Answering("NAN", Sub() Click("SEAR"))
        Assert.Equal(2, Shown)
        ' For kiwi the input box is answered first, then the not-found message, whose text holds
        ' the word, is the last dialog seen.
        Assert.Contains("kiwi", Answering("kiwi", Sub() Click("SEAR")).Last)
        ' An empty answer ends the search after the input box alone, and the shown picture stays.
        Assert.Single(Answering("", Sub() Click("SEAR")))
        Assert.Equal(2, Shown)
    End Sub

    <Fact>
    Public Sub DetailsTellTheNameSizeAndFolder()
        Dim dir As String = Folder("a.png", "b.png")
        Open(dir, "b.png")
        ' Single checks that INFO opens exactly one dialog, whose message is the details text.
        Dim details As String = Answering("", Sub() Click("INFO")).Single
        Assert.Contains("b.png", details)
        Assert.Contains(dir, details)
        Assert.Contains("2 x 1", details)
    End Sub

    <Fact>
    Public Sub MoreShowsTheDetailsMenu()
        Click("MORE")
        Assert.True(main.CMS1.Visible)
        Assert.Same(main.详细信息IToolStripMenuItem, main.CMS1.Items(0))
        ' The menu is closed before Dispose clears the forms.
        main.CMS1.Close()
    End Sub

    <Fact>
    Public Sub KeysGoNextPreviousAndDelete()
        Dim dir As String = Folder("a.png", "b.png")
        Open(dir, "a.png")
        ' From a, Right goes to b and Left back to a; Delete then removes a at index 0, and 0 Mod
        ' 1 shows b.
        Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Right))
        Assert.Equal(2, Shown)
        Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Left))
        Assert.Equal(1, Shown)
        Raise(main, "OnKeyDown", New KeyEventArgs(Keys.Delete))
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "a.png")))
        Assert.Equal(2, Shown)
    End Sub

    <Fact>
    Public Sub WithNoPictureOpenTheButtonsDoNothing()
        Dim seen = Answering("a", Sub()
                                      Click("NEX")
                                      Click("PREV")
                                      Click("DEL")
                                      Click("ROTA")
                                      Click("SEAR")
                                      Click("INFO")
                                  End Sub)
        ' No dialog opened, so the search never reached InputBox and the details never reached
        ' MsgBox: each handler stopped at its empty fName check.
        Assert.Empty(seen)
        Assert.Null(main.Pic1.Image)
    End Sub

    ''' <summary>
    ''' Transcribes espeak-ng's reading of words, letting the events that recognition posts arrive
    ''' as the program's message loop would; gives back what TextBox2 and TextBox3 then hold.
    ''' </summary>
    Private Function Heard(ByVal words As String) As String
        Dim wav As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName() & ".wav")
        ' espeak-ng -w writes the spoken words to the temporary WAV file that the transcription
        ' reads.
        Process.Start("espeak-ng", "-v cmn -w " & wav & " " & words).WaitForExit()
        main.TextBox2.Text = ""
        main.TextBox3.Text = ""
        APV.My.MyProject.Forms.Voice.TranscribeAudioFile(wav)
        ' SpInProcRecoContext.Heard posts its events rather than raising them, so they reach Voice
        ' only when messages are pumped here.
        Application.DoEvents()
        Return main.TextBox2.Text & "|" & main.TextBox3.Text
    End Function

    <Fact>
    Public Sub VoiceWritesACommandWordItHearsAndNothingElse()
        ' The recognition context takes SynchronizationContext.Current when it is made; the plain
        ' SynchronizationContext would post to the thread pool instead of this thread's message
        ' queue, which DoEvents pumps.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
        ' 下一 matches a rule word, so Hypothesis and Recognition are raised; one box gets the word
        ' alone and the other the word with a line break.
        Assert.Equal("下一|下一" & vbCrLf, Heard("下一"))
        ' 你好吗 matches no rule word, so only EndStream is posted and both boxes stay empty.
        Assert.Equal("|", Heard("你好吗"))
    End Sub

    <Fact>
    Public Sub FeedbackCopiesTheErrorReportToTheClipboard()
        Dim dialog As ERDLG = APV.My.MyProject.Forms.ERDLG
        ' MyApplication_UnhandledException puts the report in ERDLG's Tag; the test sets Tag
        ' directly instead of raising an exception.
        dialog.Tag = "System.Exception: 测试"
        Raise(dialog.btn1, "OnClick", EventArgs.Empty)
        Assert.Equal("System.Exception: 测试", Clipboard.GetText())
    End Sub
End Class
