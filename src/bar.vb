''' <summary>
''' A toolbar of nine buttons that mirror actions of the main form: each Click handler calls the
''' matching handler on Frmmain, so behaviour stays defined in one place. Hovering gives a button a
''' faint translucent white background, which leaving clears. Releasing the mouse over any button
''' hands focus back to Frmmain. The bar keeps no state of its own.
''' </summary>
Public Class bar

    Private Sub Button_MouseEnter(sender As Object, e As EventArgs) Handles MORE.MouseEnter, FOLD.MouseEnter, INFO.MouseEnter, DEL.MouseEnter, ROTA.MouseEnter, SEAR.MouseEnter, PREV.MouseEnter, NEX.MouseEnter, FULL.MouseEnter
        ' Alpha &HF is 15 of 255, so the white barely tints the button. Sender is an Object, so
        ' BackColor is set by late binding.
        sender.backcolor = Color.FromArgb(&HF, 255, 255, 255)
    End Sub
    Private Sub Button_MouseLeave(sender As Object, e As EventArgs) Handles MORE.MouseLeave, FOLD.MouseLeave, INFO.MouseLeave, DEL.MouseLeave, ROTA.MouseLeave, SEAR.MouseLeave, PREV.MouseLeave, NEX.MouseLeave, FULL.MouseLeave
        sender.backcolor = Color.Transparent
    End Sub

    Private Sub FOLD_Click(sender As Object, e As EventArgs) Handles FOLD.Click
        ' reduceram runs before the dialog opens, even if the dialog is then cancelled.
        Frmmain.reduceram()
        Frmmain.OFD1.ShowDialog()
    End Sub

    Private Sub INFO_Click(sender As Object, e As EventArgs) Handles INFO.Click
        Frmmain.详细信息IToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub Button_MouseUp(sender As Object, e As MouseEventArgs) Handles INFO.MouseUp, FOLD.MouseUp, DEL.MouseUp, MORE.MouseUp, ROTA.MouseUp, SEAR.MouseUp, PREV.MouseUp, NEX.MouseUp, FULL.MouseUp
        ' MouseUp follows Click, so focus returns to the main form after the action has run.
        Frmmain.Focus()
    End Sub

    Private Sub PREV_Click(sender As Object, e As EventArgs) Handles PREV.Click
        ' The bar's button is passed as sender, so a forwarded handler that reads sender sees it
        ' rather than Frmmain's own control.
        Frmmain.Btnleft_Click(sender, e)
    End Sub

    Private Sub DEL_Click(sender As Object, e As EventArgs) Handles DEL.Click
        Frmmain.Btndel_Click(sender, e)
    End Sub

    Private Sub NEX_Click(sender As Object, e As EventArgs) Handles NEX.Click
        Frmmain.Bn_Click(sender, e)
    End Sub

    Private Sub FULL_Click(sender As Object, e As EventArgs) Handles FULL.Click
        ' Full reuses the picture's double-click handler instead of a button handler.
        Frmmain.Pic1_DoubleClick(sender, e)
    End Sub
    Private Sub MORE_Click(sender As Object, e As EventArgs) Handles MORE.Click
        Frmmain.btnset_Click(sender, e)
    End Sub
    Private Sub ROTA_Click(sender As Object, e As EventArgs) Handles ROTA.Click
        Frmmain.btnx_Click(sender, e)
    End Sub

    Private Sub SEAR_Click(sender As Object, e As EventArgs) Handles SEAR.Click
        Frmmain.btns_Click(sender, e)
    End Sub
End Class
