Namespace My
    ' MyApplication 可以使用下列事件:
    ' UnhandledException: 在应用程序遇到未经处理的异常时引发。
    Partial Friend Class MyApplication

        ''' <summary>
        ''' ERDLG reads the report from its Tag, so Tag is set before the dialog is shown.
        ''' </summary>
        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ERDLG.Tag = e.Exception.ToString
            ERDLG.ShowDialog()
        End Sub
    End Class
End Namespace
