' Records and recognizes spoken commands. Clicking the button clears two text boxes on Frmmain,
' runs an external program until it exits, and then transcribes a wave file with an in-process
' SAPI recognizer that accepts only a fixed list of command words. Results come back later through
' event handlers: partial guesses go to TextBox2, final alternates go to TextBox3, and the end of
' the stream closes the input. The recognizer, grammar and stream fields are set in
' TranscribeAudioFile and read by those handlers. Mouse handlers track the left button, and Load
' docks the form at the bottom right.
Imports SpeechLib

Public Class Voice
    Dim mOs As Point                           '全部鼠标位置
    ''' <summary>
    ''' Set True on a left press and False on a left release, through Md1.
    ''' </summary>
    Dim md As Boolean = False                   '鼠标左击状态
    ''' <summary>
    ''' Holds the "MenuCommands" rule, which is rebuilt on every transcription.
    ''' </summary>
    Dim menuRule As ISpeechGrammarRule = Nothing

    Private recognizer As SpInprocRecognizer
    Private grammar As ISpeechRecoGrammar
    Private fileStream As SpFileStream

    Public Property MOs1() As Point
        Get
            Return mOs
        End Get
        Set(ByVal value As Point)
            mOs = value
        End Set
    End Property

    Public Property Md1() As Boolean
        Get
            Return md
        End Get
        Set(ByVal value As Boolean)
            md = value
        End Set
    End Property
    ''' <summary>
    ''' WithEvents binds the Handles clauses below to whichever context was assigned last, so each
    ''' new context gets its handlers rewired.
    ''' </summary>
    Private WithEvents speechRecoContext As SpInProcRecoContext

    Friend Sub BtnVoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVoice.Click


        ' Both boxes are cleared here because the handlers only ever append.
        Frmmain.TextBox2.Text = ""
        Frmmain.TextBox3.Text = ""
        Dim voiceRun As Process   '声明一个Process类, 目的是打开声音处理
        voiceRun = Process.Start("skvoice.exe")  '声明一个Process类, 目的是打开声音处理
        My.Computer.Audio.Play("Voice_start.wav", AudioPlayMode.WaitToComplete) '提示开始识别 语音
        ' These waits block the click handler until the started process ends, and only then is the
        ' wave file opened.
        voiceRun.WaitForInputIdle()
        voiceRun.WaitForExit()
        TranscribeAudioFile("voic.wav")

        ' This plays as soon as the grammar is active and does not wait for EndStream.
        My.Computer.Audio.Play("Voice_stop.wav", AudioPlayMode.WaitToComplete)

    End Sub

    ''' <summary>
    ''' Every call replaces the recognizer, stream, context and grammar held in the fields.
    ''' </summary>
    Public Sub TranscribeAudioFile(ByVal fName As String)
        'Creates new speech recognizer and sets to recognizer

        recognizer = New SpInprocRecognizer

        'Creates an objects to receive audio from a file.
        fileStream = New SpFileStream

        '打开要被转录的音频文件 [Open Audio file to be Transcribed]
        fileStream.Open(fName, SpeechStreamFileMode.SSFMOpenForRead, True)

        '连接识别到被转录的文本 [Connect Recognizer to Audio File for
        'Transcription]
        recognizer.AudioInputStream = fileStream

        '创建识别语境 [Create RecoContext]
        speechRecoContext = recognizer.CreateRecoContext

        '创建语法 [Create Grammar.]

        grammar = speechRecoContext.CreateGrammar
        ' Rule ID 1. Top-level lets the rule be activated directly, and dynamic lets it change at
        ' runtime; the flags are distinct bits, so + combines them.
        menuRule = grammar.Rules.Add("MenuCommands", SpeechRuleAttributes.SRATopLevel + SpeechRuleAttributes.SRADynamic, 1)
        ' The Nothing destination ends the rule after one word. The word is also used as the
        ' property name, with id 0.
        menuRule.InitialState.AddWordTransition(Nothing, "下一", " ", SpeechGrammarWordType.SGLexical, "下一", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "上一", " ", SpeechGrammarWordType.SGLexical, "上一", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "全屏", " ", SpeechGrammarWordType.SGLexical, "全屏", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "最大化", " ", SpeechGrammarWordType.SGLexical, "最大化", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "删除", " ", SpeechGrammarWordType.SGLexical, "删除", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "前进", " ", SpeechGrammarWordType.SGLexical, "前进", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "后退", " ", SpeechGrammarWordType.SGLexical, "后退", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "报时", " ", SpeechGrammarWordType.SGLexical, "报时", 0, "")
        menuRule.InitialState.AddWordTransition(Nothing, "你好", " ", SpeechGrammarWordType.SGLexical, "你好", 0, "")
        ' Commit must run before activation, and activating the rule starts recognition on the
        ' stream.
        grammar.Rules.Commit()
        grammar.CmdSetRuleState("MenuCommands", SpeechRuleState.SGDSActive)
    End Sub
    ''' <summary>
    ''' Fires repeatedly with partial guesses, and each guess is appended with no separator, so text
    ''' piles up across hypotheses.
    ''' </summary>
    Public Sub OnHypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As ISpeechRecoResult) Handles speechRecoContext.Hypothesis

        Dim PhraseInfo As ISpeechPhraseInfo
        Dim newElement As ISpeechPhraseElement

        '防止重入。SyncLock 需要锁定一个对象的引用来工作，而此处代码不需要
        'SyncLock locking to prevent reentrancy. SyncLock needs
        'an object reference to lock on, but your code does not need one.
        SyncLock Me

            PhraseInfo = Result.PhraseInfo

            '逐步完善猜测文本 [Build up hypothesis Text]

            For Each newElement In PhraseInfo.Elements
                Debug.WriteLine(newElement.DisplayText)
                Frmmain.TextBox2.AppendText(newElement.DisplayText)
            Next
            Debug.WriteLine("--识别结束--")

        End SyncLock

    End Sub

    Private Sub OnRecognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechRecognitionType, ByVal Result As ISpeechRecoResult) Handles speechRecoContext.Recognition

        Dim alternates As ISpeechPhraseAlternates
        Dim alternate As ISpeechPhraseAlternate
        Dim RecoText As String

        'Build and Display All Alternates

        alternates = Result.Alternates(20)

        ' Asks for up to 20 alternates and writes each one's full text on its own line.
        For Each alternate In alternates
            RecoText = alternate.RecoResult.PhraseInfo.GetText()
            Debug.WriteLine(RecoText)
            Frmmain.TextBox3.AppendText(RecoText + ControlChars.NewLine)
        Next

    End Sub
    ''' <summary>
    ''' Runs once the file data is used up and relies on the fields set by the latest
    ''' TranscribeAudioFile.
    ''' </summary>
    Private Sub OnAudioStreamEnd(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal StreamReleased As Boolean) Handles speechRecoContext.EndStream

        '不再进行识别  [Turn off any more recognitions.]
        grammar.CmdSetRuleState("MenuCommands", SpeechRuleState.SGDSInactive)

        '活动文件数据已用完  [Active File Data has been exhausted.]
        fileStream.Close()

    End Sub


    Private Sub Voice_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, BtnVoice.MouseDown
        ' Any button press sets the opacity, and nothing here restores it.
        Me.Opacity = 0.9
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Md1 = True
        End If
    End Sub

    Private Sub Voice_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, BtnVoice.MouseMove
        If Me.Md1 Then
        End If
    End Sub

    Private Sub Voice_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, BtnVoice.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.Md1 = False
        End If
        ' Focus returns to Frmmain after any button is released.
        Frmmain.Focus()

    End Sub

    Private Sub Voice_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' WorkingArea excludes the taskbar. For example, a 1920x1040 area and a 200x100 form give
        ' Left 1720 and Top 910.
        Me.Left = My.Computer.Screen.WorkingArea.Width - Me.Width
        Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 30
    End Sub

End Class
