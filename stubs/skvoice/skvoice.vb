' Stand-in for the recorder skvoice.exe. The real one records the microphone, a device these
' machines lack: this one asks for the words to say and has espeak-ng speak them into voic.wav in
' the current folder. An empty answer writes a recording with no speech.
Module skvoice
    Sub Main()
        Dim words As String = InputBox("请输入要说的话：", "录音")
        Process.Start("espeak-ng", "-v cmn -w voic.wav """ & words & """").WaitForExit()
    End Sub
End Module
