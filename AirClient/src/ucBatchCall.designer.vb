<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucBatchCall
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBatchCall))
        Me.pnlTop = New quameVik.Components.tbPanel()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.btnImport = New quameVik.Components.tbButton()
        Me.btnStart = New quameVik.Components.tbButton()
        Me.btnSetting = New quameVik.Components.tbButton()
        Me.btnClear = New quameVik.Components.tbButton()
        Me.btnFeedback = New quameVik.Components.tbButton()
        Me.btnPause = New quameVik.Components.tbButton()
        Me.picBatch = New System.Windows.Forms.PictureBox()
        Me.pnlMain.SuspendLayout()
        CType(Me.picBatch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.AltSuspendLayoutOnSizeChanged = True
        Me.pnlTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Flat = False
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Radius = 0
        Me.pnlTop.ShowLine = False
        Me.pnlTop.Size = New System.Drawing.Size(620, 84)
        Me.pnlTop.SizeMode = quameVik.Components.tbPanel.tbSizeMode.FixedHeight
        Me.pnlTop.SolidColor = True
        Me.pnlTop.TabIndex = 5
        '
        'pnlMain
        '
        Me.pnlMain.AltSuspendLayoutOnSizeChanged = True
        Me.pnlMain.BackColor = System.Drawing.Color.Transparent
        Me.pnlMain.Controls.Add(Me.btnImport)
        Me.pnlMain.Controls.Add(Me.btnStart)
        Me.pnlMain.Controls.Add(Me.btnSetting)
        Me.pnlMain.Controls.Add(Me.btnClear)
        Me.pnlMain.Controls.Add(Me.btnFeedback)
        Me.pnlMain.Controls.Add(Me.btnPause)
        Me.pnlMain.Controls.Add(Me.picBatch)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 84)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(620, 370)
        Me.pnlMain.TabIndex = 6
        '
        'btnImport
        '
        Me.btnImport.BackColor = System.Drawing.Color.Transparent
        Me.btnImport.Image = CType(resources.GetObject("btnImport.Image"), System.Drawing.Image)
        Me.btnImport.ImageState = quameVik.Components.ImageState.None
        Me.btnImport.Location = New System.Drawing.Point(140, 16)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Text = "Import"
        Me.btnImport.Size = New System.Drawing.Size(120, 45)
        Me.btnImport.TabIndex = 41
        Me.btnImport.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnImport.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnImport.TextLocation = New System.Drawing.Point(0, 0)
        '
        'btnStart
        '
        Me.btnStart.BackColor = System.Drawing.Color.Transparent
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageState = quameVik.Components.ImageState.None
        Me.btnStart.Location = New System.Drawing.Point(10, 16)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Text = "Start"
        Me.btnStart.Size = New System.Drawing.Size(120, 45)
        Me.btnStart.TabIndex = 37
        Me.btnStart.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnStart.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnStart.TextLocation = New System.Drawing.Point(0, 0)
        '
        'btnSetting
        '
        Me.btnSetting.BackColor = System.Drawing.Color.Transparent
        Me.btnSetting.Image = CType(resources.GetObject("btnSetting.Image"), System.Drawing.Image)
        Me.btnSetting.ImageState = quameVik.Components.ImageState.None
        Me.btnSetting.Location = New System.Drawing.Point(10, 70)
        Me.btnSetting.Name = "btnSetting"
        Me.btnSetting.Size = New System.Drawing.Size(120, 45)
        Me.btnSetting.TabIndex = 38
        Me.btnSetting.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnSetting.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnSetting.TextLocation = New System.Drawing.Point(0, 0)
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.Image = CType(resources.GetObject("btnClear.Image"), System.Drawing.Image)
        Me.btnClear.ImageState = quameVik.Components.ImageState.None
        Me.btnClear.Location = New System.Drawing.Point(270, 16)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Text = "Clear"
        Me.btnClear.Size = New System.Drawing.Size(120, 45)
        Me.btnClear.TabIndex = 39
        Me.btnClear.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnClear.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnClear.TextLocation = New System.Drawing.Point(0, 0)
        '
        'btnFeedback
        '
        Me.btnFeedback.BackColor = System.Drawing.Color.Transparent
        Me.btnFeedback.Image = CType(resources.GetObject("btnFeedback.Image"), System.Drawing.Image)
        Me.btnFeedback.ImageState = quameVik.Components.ImageState.None
        Me.btnFeedback.Location = New System.Drawing.Point(140, 70)
        Me.btnFeedback.Name = "btnFeedback"
        Me.btnFeedback.Size = New System.Drawing.Size(120, 45)
        Me.btnFeedback.TabIndex = 40
        Me.btnFeedback.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnFeedback.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnFeedback.TextLocation = New System.Drawing.Point(0, 0)
        '
        'btnPause
        '
        Me.btnPause.BackColor = System.Drawing.Color.Transparent
        Me.btnPause.Image = CType(resources.GetObject("btnPause.Image"), System.Drawing.Image)
        Me.btnPause.ImageState = quameVik.Components.ImageState.None
        Me.btnPause.Location = New System.Drawing.Point(10, 16)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Visible = False
        Me.btnPause.Text = "Pause"
        Me.btnPause.Size = New System.Drawing.Size(120, 45)
        Me.btnPause.TabIndex = 36
        Me.btnPause.TextColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.btnPause.TextFont = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.btnPause.TextLocation = New System.Drawing.Point(0, 0)
        '
        'picBatch
        '
        Me.picBatch.BackColor = System.Drawing.Color.Transparent
        Me.picBatch.BackgroundImage = CType(resources.GetObject("picBatch.BackgroundImage"), System.Drawing.Image)
        Me.picBatch.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.picBatch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picBatch.Location = New System.Drawing.Point(208, 21)
        Me.picBatch.Margin = New System.Windows.Forms.Padding(0)
        Me.picBatch.Name = "picBatch"
        Me.picBatch.Size = New System.Drawing.Size(204, 203)
        Me.picBatch.TabIndex = 35
        Me.picBatch.TabStop = False
        '
        'ucBatchCall
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(120.0!, 120.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlTop)
        Me.Name = "ucBatchCall"
        Me.Size = New System.Drawing.Size(620, 454)
        Me.pnlMain.ResumeLayout(False)
        CType(Me.picBatch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As quameVik.Components.tbPanel
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents btnImport As quameVik.Components.tbButton
    Friend WithEvents btnStart As quameVik.Components.tbButton
    Friend WithEvents btnSetting As quameVik.Components.tbButton
    Friend WithEvents btnClear As quameVik.Components.tbButton
    Friend WithEvents btnFeedback As quameVik.Components.tbButton
    Friend WithEvents btnPause As quameVik.Components.tbButton
    Friend WithEvents picBatch As System.Windows.Forms.PictureBox
End Class
