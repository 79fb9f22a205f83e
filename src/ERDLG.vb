''' <summary>
''' Cancel ends the application; the other button copies the Tag text to the clipboard, opens a
''' feedback page and closes the dialog.
''' </summary>
Public Class ERDLG
    Private Sub btnc_Click(sender As System.Object, e As System.EventArgs) Handles btnc.Click
        End
    End Sub

    Private Sub btn1_Click(sender As System.Object, e As System.EventArgs) Handles btn1.Click


        My.Computer.Clipboard.SetText(Tag.ToString)

        Process.Start("xdg-open", "http://feedback.example/gbook/index.asp?username=viewerdev")
        Me.Close()

    End Sub

End Class
