<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class bar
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(bar))
        Me.MORE = New System.Windows.Forms.PictureBox()
        Me.FOLD = New System.Windows.Forms.PictureBox()
        Me.INFO = New System.Windows.Forms.PictureBox()
        Me.DEL = New System.Windows.Forms.PictureBox()
        Me.ROTA = New System.Windows.Forms.PictureBox()
        Me.SEAR = New System.Windows.Forms.PictureBox()
        Me.PREV = New System.Windows.Forms.PictureBox()
        Me.NEX = New System.Windows.Forms.PictureBox()
        Me.FULL = New System.Windows.Forms.PictureBox()
        Me.pal = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.MORE, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FOLD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.INFO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DEL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ROTA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SEAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PREV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NEX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FULL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pal.SuspendLayout()
        Me.SuspendLayout()
        '
        'MORE
        '
        Me.MORE.BackColor = System.Drawing.Color.Transparent
        Me.MORE.BackgroundImage = CType(resources.GetObject("MORE.BackgroundImage"), System.Drawing.Image)
        Me.MORE.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.MORE.Location = New System.Drawing.Point(3, 0)
        Me.MORE.Name = "MORE"
        Me.MORE.Size = New System.Drawing.Size(66, 66)
        Me.MORE.TabIndex = 5
        Me.MORE.TabStop = False
        '
        'FOLD
        '
        Me.FOLD.BackColor = System.Drawing.Color.Transparent
        Me.FOLD.BackgroundImage = CType(resources.GetObject("FOLD.BackgroundImage"), System.Drawing.Image)
        Me.FOLD.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FOLD.Location = New System.Drawing.Point(69, 0)
        Me.FOLD.Margin = New System.Windows.Forms.Padding(0)
        Me.FOLD.Name = "FOLD"
        Me.FOLD.Size = New System.Drawing.Size(66, 66)
        Me.FOLD.TabIndex = 5
        Me.FOLD.TabStop = False
        '
        'INFO
        '
        Me.INFO.BackColor = System.Drawing.Color.Transparent
        Me.INFO.BackgroundImage = CType(resources.GetObject("INFO.BackgroundImage"), System.Drawing.Image)
        Me.INFO.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.INFO.Location = New System.Drawing.Point(749, 0)
        Me.INFO.Margin = New System.Windows.Forms.Padding(0)
        Me.INFO.Name = "INFO"
        Me.INFO.Size = New System.Drawing.Size(66, 66)
        Me.INFO.TabIndex = 5
        Me.INFO.TabStop = False
        '
        'DEL
        '
        Me.DEL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DEL.BackColor = System.Drawing.Color.Transparent
        Me.DEL.BackgroundImage = CType(resources.GetObject("DEL.BackgroundImage"), System.Drawing.Image)
        Me.DEL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.DEL.Location = New System.Drawing.Point(135, 0)
        Me.DEL.Margin = New System.Windows.Forms.Padding(0)
        Me.DEL.Name = "DEL"
        Me.DEL.Size = New System.Drawing.Size(66, 66)
        Me.DEL.TabIndex = 5
        Me.DEL.TabStop = False
        '
        'ROTA
        '
        Me.ROTA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ROTA.BackColor = System.Drawing.Color.Transparent
        Me.ROTA.BackgroundImage = CType(resources.GetObject("ROTA.BackgroundImage"), System.Drawing.Image)
        Me.ROTA.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ROTA.Location = New System.Drawing.Point(815, 0)
        Me.ROTA.Margin = New System.Windows.Forms.Padding(0)
        Me.ROTA.Name = "ROTA"
        Me.ROTA.Size = New System.Drawing.Size(66, 66)
        Me.ROTA.TabIndex = 5
        Me.ROTA.TabStop = False
        '
        'SEAR
        '
        Me.SEAR.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SEAR.BackColor = System.Drawing.Color.Transparent
        Me.SEAR.BackgroundImage = CType(resources.GetObject("SEAR.BackgroundImage"), System.Drawing.Image)
        Me.SEAR.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.SEAR.Location = New System.Drawing.Point(881, 0)
        Me.SEAR.Name = "SEAR"
        Me.SEAR.Size = New System.Drawing.Size(66, 66)
        Me.SEAR.TabIndex = 5
        Me.SEAR.TabStop = False
        '
        'PREV
        '
        Me.PREV.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.PREV.BackColor = System.Drawing.Color.Transparent
        Me.PREV.BackgroundImage = CType(resources.GetObject("PREV.BackgroundImage"), System.Drawing.Image)
        Me.PREV.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PREV.Location = New System.Drawing.Point(359, 0)
        Me.PREV.Name = "PREV"
        Me.PREV.Size = New System.Drawing.Size(78, 66)
        Me.PREV.TabIndex = 5
        Me.PREV.TabStop = False
        '
        'NEX
        '
        Me.NEX.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.NEX.BackColor = System.Drawing.Color.Transparent
        Me.NEX.BackgroundImage = CType(resources.GetObject("NEX.BackgroundImage"), System.Drawing.Image)
        Me.NEX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.NEX.Location = New System.Drawing.Point(515, 0)
        Me.NEX.Name = "NEX"
        Me.NEX.Size = New System.Drawing.Size(78, 66)
        Me.NEX.TabIndex = 5
        Me.NEX.TabStop = False
        '
        'FULL
        '
        Me.FULL.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.FULL.BackColor = System.Drawing.Color.Transparent
        Me.FULL.BackgroundImage = CType(resources.GetObject("FULL.BackgroundImage"), System.Drawing.Image)
        Me.FULL.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.FULL.Location = New System.Drawing.Point(437, 0)
        Me.FULL.Name = "FULL"
        Me.FULL.Size = New System.Drawing.Size(78, 66)
        Me.FULL.TabIndex = 5
        Me.FULL.TabStop = False
        '
        'pal
        '
        Me.pal.BackColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(116, Byte), Integer))
        Me.pal.BackgroundImage = CType(resources.GetObject("pal.BackgroundImage"), System.Drawing.Image)
        Me.pal.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pal.Controls.Add(Me.SEAR)
        Me.pal.Controls.Add(Me.ROTA)
        Me.pal.Controls.Add(Me.DEL)
        Me.pal.Controls.Add(Me.FULL)
        Me.pal.Controls.Add(Me.NEX)
        Me.pal.Controls.Add(Me.PREV)
        Me.pal.Controls.Add(Me.INFO)
        Me.pal.Controls.Add(Me.FOLD)
        Me.pal.Controls.Add(Me.MORE)
        Me.pal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pal.Location = New System.Drawing.Point(0, 0)
        Me.pal.Name = "pal"
        Me.pal.Size = New System.Drawing.Size(950, 66)
        Me.pal.TabIndex = 6
        '
        'bar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(950, 66)
        Me.Controls.Add(Me.pal)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "bar"
        Me.Opacity = 0.97R
        Me.ShowInTaskbar = False
        Me.Text = "bar"
        Me.TopMost = True
        CType(Me.MORE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FOLD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.INFO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DEL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ROTA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SEAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PREV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NEX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FULL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pal.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MORE As System.Windows.Forms.PictureBox
    Friend WithEvents FOLD As System.Windows.Forms.PictureBox
    Friend WithEvents INFO As System.Windows.Forms.PictureBox
    Friend WithEvents DEL As System.Windows.Forms.PictureBox
    Friend WithEvents ROTA As System.Windows.Forms.PictureBox
    Friend WithEvents SEAR As System.Windows.Forms.PictureBox
    Friend WithEvents PREV As System.Windows.Forms.PictureBox
    Friend WithEvents NEX As System.Windows.Forms.PictureBox
    Friend WithEvents FULL As System.Windows.Forms.PictureBox
    Friend WithEvents pal As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
