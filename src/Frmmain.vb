''' <summary>
''' Shows one picture at a time and moves through the pictures of that picture's folder. fName, the
''' path of the picture shown, is the state every handler shares: ShowPic sets it and loads the
''' image, Pics lists the folder it lies in, and Go and the delete handler find fName's place in
''' that list to choose the next file. Next, previous, delete, rotate, search and details each
''' return at once while fName is empty, so they do nothing until a file is opened through OFD1.
''' </summary>
Public Class Frmmain
    Dim fName As String = ""                    '当前显示的图片，空表示没有打开图片

    Private Sub Frmmain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Passing Me makes this window the owner of bar, so the toolbar stays above it.
        bar.Show(Me)
        Voice.Show()
        ' Places the toolbar once at load, before any move or resize has happened.
        Frmmain_Move(sender, e)
    End Sub

    ''' <summary>
    ''' Keeps the toolbar centred along the bottom edge of the window.
    ''' </summary>
    Private Sub Frmmain_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move, Me.Resize
        ' Integer division centres the bar: an 800-wide window and a 300-wide bar give Left + 250.
        bar.Left = Me.Left + (Me.Width - bar.Width) \ 2
        bar.Top = Me.Bottom - bar.Height
    End Sub

    Private Sub Frmmain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' The KeyEventArgs is passed on as the EventArgs the click handlers take; they use
            ' neither argument.
            Case Keys.Left : Btnleft_Click(sender, e)
            Case Keys.Right : Bn_Click(sender, e)
            Case Keys.Delete : Btndel_Click(sender, e)
        End Select
    End Sub

    ''' <summary>
    ''' The picture is copied out of the file, so the file is not held open and can be deleted.
    ''' </summary>
    Private Sub ShowPic(ByVal f As String)
        ' fName is set even for an empty path, so clearing the picture also makes every guard see
        ' nothing open.
        fName = f
        Pic1.Image = Nothing
        If f = "" Then Return
        Using img As Image = Image.FromFile(f)
            Pic1.Image = New Bitmap(img)
        End Using
    End Sub

    ''' <summary>
    ''' The pictures of the current file's folder, of the kinds OFD1 offers, sorted by name.
    ''' </summary>
    Private Function Pics() As String()
        Dim kinds() As String = {".jpg", ".jpeg", ".png", ".bmp", ".gif"}
        ' Extensions are compared in lower case, so "B.JPG" counts and "d.txt" does not; only the
        ' folder itself is listed, not its subfolders.
        Dim l() As String = IO.Directory.GetFiles(IO.Path.GetDirectoryName(fName)).Where(Function(p) kinds.Contains(IO.Path.GetExtension(p).ToLower)).ToArray
        ' OrdinalIgnoreCase puts "B.jpg" between "a.png" and "c.gif"; Go, delete and search all
        ' walk this order.
        Array.Sort(l, StringComparer.OrdinalIgnoreCase)
        Return l
    End Function

    ''' <summary>
    ''' Shows the picture stp places after the current one, wrapping at both ends.
    ''' </summary>
    Private Sub Go(ByVal stp As Integer)
        If fName = "" Then Return
        Dim l() As String = Pics()
        ' VB Mod keeps the dividend's sign, so l.Length is added to keep a step back from index 0
        ' non-negative. With a, B, c and c shown: (2 + 1 + 3) Mod 3 = 0 gives a; from a, (0 - 1 +
        ' 3) Mod 3 = 2 gives c again.
        ShowPic(l((Array.IndexOf(l, fName) + stp + l.Length) Mod l.Length))
    End Sub

    Private Sub OFD1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OFD1.FileOk
        ShowPic(OFD1.FileName)
    End Sub

    Friend Sub Bn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Go(1)
    End Sub

    Friend Sub Btnleft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Go(-1)
    End Sub

    Friend Sub Btndel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fName = "" Then Return
        ' The index is taken before the delete, because afterwards fName is no longer in the list.
        Dim i As Integer = Array.IndexOf(Pics(), fName)
        My.Computer.FileSystem.DeleteFile(fName)
        Dim l() As String = Pics()
        ' The file that moves into the deleted one's place is shown: deleting b from a, b gives i
        ' = 1, a list of one, and 1 Mod 1 = 0 shows a; an emptied folder shows nothing.
        ShowPic(If(l.Length = 0, "", l(i Mod l.Length)))
    End Sub

    Friend Sub Pic1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pic1.DoubleClick
        ' The border style alone records the mode: no border means full screen.
        If Me.FormBorderStyle = FormBorderStyle.None Then
            Me.FormBorderStyle = FormBorderStyle.Sizable
            Me.WindowState = FormWindowState.Normal
        Else
            Me.FormBorderStyle = FormBorderStyle.None
            Me.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Friend Sub btnx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fName = "" Then Return
        ' Only the copy in memory turns, not the file: a 2 by 1 picture becomes 1 by 2.
        Pic1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' Changing the image in place does not repaint the box, so it is refreshed by hand.
        Pic1.Refresh()
    End Sub

    Friend Sub btns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If fName = "" Then Return
        Dim s As String = InputBox("请输入文件名中的文字：", "查找图片")
        ' InputBox also returns an empty string on Cancel, so both end here.
        If s = "" Then Return
        ' The match is a case-insensitive part of the file name, taken first in sorted order:
        ' "NAN" among apple, Banana, nano finds Banana.
        Dim f As String = Pics().FirstOrDefault(Function(p) IO.Path.GetFileName(p).ToLower.Contains(s.ToLower))
        If f Is Nothing Then
            MsgBox("没有找到文件名含有「" & s & "」的图片。", MsgBoxStyle.Information, "查找图片")
        Else
            ShowPic(f)
        End If
    End Sub

    Friend Sub 详细信息IToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 详细信息IToolStripMenuItem.Click
        If fName = "" Then Return
        Dim fi As New IO.FileInfo(fName)
        ' The size is read from the image shown, so it follows any rotation rather than the file.
        MsgBox("文件名：" & fi.Name & vbCrLf & "位置：" & fi.DirectoryName & vbCrLf &
               "尺寸：" & Pic1.Image.Width & " x " & Pic1.Image.Height & vbCrLf &
               "大小：" & fi.Length & " 字节" & vbCrLf & "修改时间：" & fi.LastWriteTime, MsgBoxStyle.Information, "详细信息")
    End Sub

    Friend Sub btnset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The menu opens where the mouse is, not beside any control.
        CMS1.Show(Cursor.Position)
    End Sub

    ''' <summary>
    ''' Pictures no longer shown are only garbage; collecting now gives their memory back.
    ''' </summary>
    Friend Sub reduceram()
        GC.Collect()
        ' Blocks until the finalizers that the collection queued have run.
        GC.WaitForPendingFinalizers()
    End Sub
End Class
