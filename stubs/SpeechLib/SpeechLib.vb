' Stand-in for the SAPI 5 COM library SpeechLib, which these machines lack. It holds only the
' members that Voice.vb uses. It recognizes on this machine's terms: when a committed rule is set
' active, the PCM samples of the opened WAV file are compared with each word of the rule spoken by
' espeak-ng ("espeak-ng -v cmn --stdout WORD"); the word whose samples are the same is heard.
' The events are posted to the SynchronizationContext of the thread that made the context.
Imports System.Threading

Public Enum SpeechStreamFileMode
    SSFMOpenForRead = 0
End Enum

Public Enum SpeechRuleAttributes
    SRATopLevel = 1
    SRADynamic = 32
End Enum

Public Enum SpeechGrammarWordType
    SGLexical = 1
End Enum

Public Enum SpeechRuleState
    SGDSInactive = 0
    SGDSActive = 1
End Enum

Public Enum SpeechRecognitionType
    SRTStandard = 0
End Enum

Public Class SpFileStream
    Friend Samples As Byte() = {}

    Public Sub Open(ByVal FileName As String, ByVal FileMode As SpeechStreamFileMode, ByVal DoEvents As Boolean)
        Samples = PcmOf(IO.File.ReadAllBytes(FileName))
    End Sub

    ''' <summary>
    ''' Open has read the whole file and holds no handle, so there is nothing to release.
    ''' </summary>
    Public Sub Close()
    End Sub

    ''' <summary>
    ''' The samples after the header of a WAV file: the bytes behind its "data" chunk id and size.
    ''' </summary>
    Friend Shared Function PcmOf(ByVal wav As Byte()) As Byte()
        Dim pos As Integer = 12
        While pos + 8 <= wav.Length AndAlso Text.Encoding.ASCII.GetString(wav, pos, 4) <> "data"
            pos += 8 + BitConverter.ToInt32(wav, pos + 4)
        End While
        Return wav.Skip(pos + 8).ToArray
    End Function
End Class

Public Class SpInprocRecognizer
    Public Property AudioInputStream As SpFileStream

    Public Function CreateRecoContext() As SpInProcRecoContext
        Return New SpInProcRecoContext With {.Stream = AudioInputStream}
    End Function
End Class

Public Class SpInProcRecoContext
    Public Event Hypothesis(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal Result As ISpeechRecoResult)
    Public Event Recognition(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal RecognitionType As SpeechRecognitionType, ByVal Result As ISpeechRecoResult)
    Public Event EndStream(ByVal StreamNumber As Integer, ByVal StreamPosition As Object, ByVal StreamReleased As Boolean)

    Friend Stream As SpFileStream
    Private ReadOnly ui As SynchronizationContext = If(SynchronizationContext.Current, New SynchronizationContext)

    Public Function CreateGrammar() As ISpeechRecoGrammar
        Return New ISpeechRecoGrammar With {.Context = Me}
    End Function

    ''' <summary>
    ''' Posts what was heard in the stream: Hypothesis and Recognition for a word, then EndStream;
    ''' only EndStream when word is Nothing.
    ''' </summary>
    Friend Sub Heard(ByVal word As String)
        ui.Post(Sub()
                    If word IsNot Nothing Then
                        Dim result As New ISpeechRecoResult
                        result.PhraseInfo.Elements.Add(New ISpeechPhraseElement With {.DisplayText = word})
                        RaiseEvent Hypothesis(1, Stream.Samples.Length, result)
                        RaiseEvent Recognition(1, Stream.Samples.Length, SpeechRecognitionType.SRTStandard, result)
                    End If
                    RaiseEvent EndStream(1, Stream.Samples.Length, True)
                End Sub, Nothing)
    End Sub
End Class

Public Class ISpeechRecoGrammar
    Public ReadOnly Rules As New ISpeechGrammarRules
    Friend Context As SpInProcRecoContext

    Public Sub CmdSetRuleState(ByVal Name As String, ByVal State As SpeechRuleState)
        Dim rule = Rules.Committed.Find(Function(r) r.Name = Name)
        If rule Is Nothing OrElse State <> SpeechRuleState.SGDSActive Then Return
        Context.Heard(rule.InitialState.Words.Find(Function(w) Speak(w).SequenceEqual(Context.Stream.Samples)))
    End Sub

    Private Shared Function Speak(ByVal word As String) As Byte()
        Dim espeak = Process.Start(New ProcessStartInfo("espeak-ng", "-v cmn --stdout " & word) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim wav As New IO.MemoryStream
        espeak.StandardOutput.BaseStream.CopyTo(wav)
        espeak.WaitForExit()
        Return SpFileStream.PcmOf(wav.ToArray)
    End Function
End Class

Public Class ISpeechGrammarRules
    Private ReadOnly added As New List(Of ISpeechGrammarRule)
    Friend Committed As New List(Of ISpeechGrammarRule)

    Public Function Add(ByVal RuleName As String, ByVal Attributes As SpeechRuleAttributes, ByVal RuleId As Integer) As ISpeechGrammarRule
        Dim rule As New ISpeechGrammarRule With {.Name = RuleName}
        added.Add(rule)
        Return rule
    End Function

    Public Sub Commit()
        Committed = New List(Of ISpeechGrammarRule)(added)
    End Sub
End Class

Public Class ISpeechGrammarRule
    Public Name As String
    Public ReadOnly InitialState As New ISpeechGrammarRuleState
End Class

Public Class ISpeechGrammarRuleState
    Friend ReadOnly Words As New List(Of String)

    Public Sub AddWordTransition(ByVal DestState As ISpeechGrammarRuleState, ByVal Words As String, ByVal Separators As String, ByVal Type As SpeechGrammarWordType, ByVal PropertyName As String, ByVal PropertyId As Integer, ByVal PropertyValue As Object)
        Me.Words.Add(Words)
    End Sub
End Class

Public Class ISpeechRecoResult
    Public ReadOnly PhraseInfo As New ISpeechPhraseInfo

    ''' <summary>
    ''' A word of a rule has no other reading, so the only alternate is the phrase itself.
    ''' </summary>
    Public Function Alternates(ByVal RequestCount As Integer) As ISpeechPhraseAlternates
        Return New ISpeechPhraseAlternates From {New ISpeechPhraseAlternate With {.RecoResult = Me}}
    End Function
End Class

Public Class ISpeechPhraseInfo
    Public ReadOnly Elements As New List(Of ISpeechPhraseElement)

    Public Function GetText() As String
        Return String.Join(" ", Elements.Select(Function(element) element.DisplayText))
    End Function
End Class

Public Class ISpeechPhraseElement
    Public DisplayText As String
End Class

Public Class ISpeechPhraseAlternates
    Inherits List(Of ISpeechPhraseAlternate)
End Class

Public Class ISpeechPhraseAlternate
    Public RecoResult As ISpeechRecoResult
End Class
