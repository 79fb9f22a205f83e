<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ERDLG
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnc = New System.Windows.Forms.Button()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnc
        '
        Me.btnc.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnc.FlatAppearance.BorderSize = 0
        Me.btnc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnc.Location = New System.Drawing.Point(500, 114)
        Me.btnc.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.btnc.Name = "btnc"
        Me.btnc.Size = New System.Drawing.Size(120, 54)
        Me.btnc.TabIndex = 1
        Me.btnc.Text = "退出"
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.BackColor = System.Drawing.SystemColors.MenuHighlight
        Me.Lbl4.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbl4.ForeColor = System.Drawing.Color.White
        Me.Lbl4.Location = New System.Drawing.Point(10, 126)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(0, 28)
        Me.Lbl4.TabIndex = 4
        '
        'lbl2
        '
        Me.lbl2.Location = New System.Drawing.Point(15, 23)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(768, 84)
        Me.lbl2.TabIndex = 2
        Me.lbl2.Text = "请点击反馈，错误报告会自动复制，然后请在论坛粘贴错误报告" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "（建议留下相关信息，我们记录后会从帖子中删去，以尊重您的隐私）" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btn1
        '
        Me.btn1.Location = New System.Drawing.Point(655, 113)
        Me.btn1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(128, 54)
        Me.btn1.TabIndex = 0
        Me.btn1.Text = "反馈"
        '
        'ERDLG
        '
        Me.AcceptButton = Me.btn1
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.btnc
        Me.ClientSize = New System.Drawing.Size(801, 183)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnc)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.lbl2)
        Me.Controls.Add(Me.Lbl4)
        Me.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 6, 3, 6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ERDLG"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "出现问题"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnc As System.Windows.Forms.Button
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents lbl2 As System.Windows.Forms.Label
    Friend WithEvents btn1 As System.Windows.Forms.Button
End Class
