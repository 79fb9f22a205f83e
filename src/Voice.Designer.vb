<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Voice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Voice))
        Me.BtnVoice = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'BtnVoice
        '
        Me.BtnVoice.BackColor = System.Drawing.Color.Black
        Me.BtnVoice.BackgroundImage = CType(resources.GetObject("BtnVoice.BackgroundImage"), System.Drawing.Image)
        Me.BtnVoice.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.BtnVoice.FlatAppearance.BorderSize = 0
        Me.BtnVoice.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(25, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnVoice.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(65, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BtnVoice.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnVoice.Location = New System.Drawing.Point(9, 9)
        Me.BtnVoice.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnVoice.Name = "BtnVoice"
        Me.BtnVoice.Size = New System.Drawing.Size(128, 128)
        Me.BtnVoice.TabIndex = 18
        Me.BtnVoice.UseVisualStyleBackColor = False
        '
        'Voice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(147, 155)
        Me.Controls.Add(Me.BtnVoice)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Voice"
        Me.Opacity = 0.9
        Me.ShowInTaskbar = False
        Me.Text = "Voice"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Black
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnVoice As System.Windows.Forms.Button
End Class
