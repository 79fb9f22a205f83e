''' <summary>
''' When WebBrowser3 finishes loading, its address goes to WebBrowser2, whose page text picks the
''' outcome: "10" announces a new version, opens the download page and exits; "99" just exits; any
''' other text does nothing. Any Tmr1 tick ends the program outright.
''' </summary>
Public Class Form1
    Private Sub WebBrowser2_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser2.DocumentCompleted
        Select Case WebBrowser2.DocumentText
            Case "10"
                MsgBox("您的AlphaPic超级看图有新版本了，单击确定按钮开始下载。")
                Process.Start("http://updates.example/alphapic/")
                End

            Case "99"
                End

        End Select
    End Sub


    Private Sub WebBrowser3_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser3.DocumentCompleted
        WebBrowser3.Refresh()
        WebBrowser2.Url = WebBrowser3.Url
        WebBrowser3.Stop()



    End Sub

    Private Sub Tmr1_Tick(sender As System.Object, e As System.EventArgs) Handles Tmr1.Tick
        End

    End Sub

End Class
