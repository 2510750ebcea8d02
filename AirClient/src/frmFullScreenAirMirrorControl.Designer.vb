<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFullScreenAirMirrorControl
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFullScreenAirMirrorControl))
        Me.pbScreenImage = New System.Windows.Forms.PictureBox()
        Me.cmsSaveAS = New quameVik.Components.tbContextMenuStrip()
        Me.smiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtInputBox = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnRightTopClose = New quameVik.Components.tbButton()
        Me.timTopMost = New System.Windows.Forms.Timer(Me.components)
        Me.pnlExitHint = New System.Windows.Forms.Panel()
        Me.btnClose = New quameVik.Components.tbButton()
        Me.lblHint = New System.Windows.Forms.Label()
        Me.timCloseExitHint = New System.Windows.Forms.Timer(Me.components)
        Me.smiSaveToClip = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlFunction = New System.Windows.Forms.Panel()
        Me.btnTaskList = New AirClient.tbMiddleCenterIconButton()
        Me.btnNormal = New AirClient.tbMiddleCenterIconButton()
        Me.btnInput = New AirClient.tbMiddleCenterIconButton()
        Me.btnMenu = New AirClient.tbMiddleCenterIconButton()
        Me.btnHome = New AirClient.tbMiddleCenterIconButton()
        Me.btnBack = New AirClient.tbMiddleCenterIconButton()
        Me.btnDefinition = New AirClient.tbMiddleCenterIconButton()
        Me.btnScreenshot = New AirClient.tbMiddleCenterIconButton()
        Me.btnVideo = New AirClient.tbMiddleCenterIconButton()
        Me.btnRotate = New AirClient.tbMiddleCenterIconButton()
        Me.btnMore = New AirClient.tbMiddleCenterIconButton()
        Me.pnlRecordTime = New System.Windows.Forms.Panel()
        Me.picRecordTime = New System.Windows.Forms.PictureBox()
        Me.lblRecordTime = New System.Windows.Forms.Label()
        Me.btnZoomOut = New AirClient.tbMiddleCenterIconButton()
        Me.btnZoomIn = New AirClient.tbMiddleCenterIconButton()
        Me.btnExitAirMirror = New AirClient.tbMiddleCenterIconButton()
        Me.btnQuality = New AirClient.tbMiddleCenterIconButton()
        Me.btnListening = New AirClient.tbMiddleCenterIconButton()
        Me.tmrLongPress = New System.Windows.Forms.Timer(Me.components)
        CType(Me.pbScreenImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsSaveAS.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExitHint.SuspendLayout()
        Me.pnlFunction.SuspendLayout()
        Me.pnlRecordTime.SuspendLayout()
        CType(Me.picRecordTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pbScreenImage
        '
        Me.pbScreenImage.AllowDrop = True
        Me.pbScreenImage.BackColor = System.Drawing.Color.White
        Me.pbScreenImage.ContextMenuStrip = Me.cmsSaveAS
        Me.pbScreenImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.pbScreenImage.Location = New System.Drawing.Point(63, 0)
        Me.pbScreenImage.Name = "pbScreenImage"
        Me.pbScreenImage.Size = New System.Drawing.Size(100, 100)
        Me.pbScreenImage.TabIndex = 0
        Me.pbScreenImage.TabStop = False
        '
        'cmsSaveAS
        '
        Me.cmsSaveAS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiSaveAs, Me.smiOpenFolder, Me.smiSaveToClip})
        Me.cmsSaveAS.Name = "cmsSaveAS"
        Me.cmsSaveAS.ShowImageMargin = False
        Me.cmsSaveAS.Size = New System.Drawing.Size(113, 70)
        '
        'smiSaveAs
        '
        Me.smiSaveAs.Name = "smiSaveAs"
        Me.smiSaveAs.Size = New System.Drawing.Size(112, 22)
        Me.smiSaveAs.Text = "另存为"
        '
        'smiOpenFolder
        '
        Me.smiOpenFolder.Name = "smiOpenFolder"
        Me.smiOpenFolder.Size = New System.Drawing.Size(112, 22)
        Me.smiOpenFolder.Text = "打开文件夹"
        '
        'txtInputBox
        '
        Me.txtInputBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtInputBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtInputBox.Font = New System.Drawing.Font("微软雅黑", 14.0!)
        Me.txtInputBox.Location = New System.Drawing.Point(0, 25)
        Me.txtInputBox.Name = "txtInputBox"
        Me.txtInputBox.Size = New System.Drawing.Size(50, 30)
        Me.txtInputBox.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Black
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 25)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'btnRightTopClose
        '
        Me.btnRightTopClose.BackColor = System.Drawing.Color.Black
        Me.btnRightTopClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnRightTopClose.Default = Global.AirClient.My.Resources.Resources.DefaultFullScreenFellowClose
        Me.btnRightTopClose.Location = New System.Drawing.Point(0, 0)
        Me.btnRightTopClose.Name = "btnRightTopClose"
        Me.btnRightTopClose.Size = New System.Drawing.Size(30, 30)
        Me.btnRightTopClose.TabIndex = 2
        Me.btnRightTopClose.TabStop = False
        '
        'timTopMost
        '
        '
        'pnlExitHint
        '
        Me.pnlExitHint.AllowDrop = True
        Me.pnlExitHint.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.pnlExitHint.Controls.Add(Me.btnClose)
        Me.pnlExitHint.Controls.Add(Me.lblHint)
        Me.pnlExitHint.Cursor = System.Windows.Forms.Cursors.Default
        Me.pnlExitHint.Location = New System.Drawing.Point(243, 216)
        Me.pnlExitHint.Name = "pnlExitHint"
        Me.pnlExitHint.Size = New System.Drawing.Size(383, 82)
        Me.pnlExitHint.TabIndex = 12
        '
        'btnClose
        '
        Me.btnClose.Default = Nothing
        Me.btnClose.Location = New System.Drawing.Point(352, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(28, 28)
        Me.btnClose.TabIndex = 1
        '
        'lblHint
        '
        Me.lblHint.Font = New System.Drawing.Font("微软雅黑", 14.0!)
        Me.lblHint.Location = New System.Drawing.Point(0, 0)
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(292, 82)
        Me.lblHint.TabIndex = 0
        Me.lblHint.Text = "画面跳转到主屏，可以双击手机画面的任意位置退出投屏显示"
        Me.lblHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'timCloseExitHint
        '
        '
        'smiSaveToClip
        '
        Me.smiSaveToClip.Name = "smiSaveToClip"
        Me.smiSaveToClip.Size = New System.Drawing.Size(112, 22)
        Me.smiSaveToClip.Text = "复制到剪贴板"
        '
        'pnlFunction
        '
        Me.pnlFunction.BackColor = System.Drawing.Color.Black
        Me.pnlFunction.Controls.Add(Me.btnTaskList)
        Me.pnlFunction.Controls.Add(Me.btnNormal)
        Me.pnlFunction.Controls.Add(Me.btnInput)
        Me.pnlFunction.Controls.Add(Me.btnMenu)
        Me.pnlFunction.Controls.Add(Me.btnHome)
        Me.pnlFunction.Controls.Add(Me.btnBack)
        Me.pnlFunction.Controls.Add(Me.btnDefinition)
        Me.pnlFunction.Controls.Add(Me.btnScreenshot)
        Me.pnlFunction.Controls.Add(Me.btnVideo)
        Me.pnlFunction.Controls.Add(Me.btnRotate)
        Me.pnlFunction.Controls.Add(Me.btnMore)
        Me.pnlFunction.Controls.Add(Me.pnlRecordTime)
        Me.pnlFunction.Controls.Add(Me.btnZoomOut)
        Me.pnlFunction.Controls.Add(Me.btnZoomIn)
        Me.pnlFunction.Controls.Add(Me.btnExitAirMirror)
        Me.pnlFunction.Controls.Add(Me.btnQuality)
        Me.pnlFunction.Controls.Add(Me.btnListening)
        Me.pnlFunction.Location = New System.Drawing.Point(749, 164)
        Me.pnlFunction.Name = "pnlFunction"
        Me.pnlFunction.Size = New System.Drawing.Size(61, 733)
        Me.pnlFunction.TabIndex = 13
        '
        'btnTaskList
        '
        Me.btnTaskList.BackColor = System.Drawing.Color.Transparent
        Me.btnTaskList.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonTaskList
        Me.btnTaskList.Location = New System.Drawing.Point(15, 493)
        Me.btnTaskList.Name = "btnTaskList"
        Me.btnTaskList.Size = New System.Drawing.Size(30, 30)
        Me.btnTaskList.TabIndex = 10
        Me.btnTaskList.TabStop = False
        '
        'btnNormal
        '
        Me.btnNormal.BackColor = System.Drawing.Color.Transparent
        Me.btnNormal.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonNormal
        Me.btnNormal.Location = New System.Drawing.Point(15, 693)
        Me.btnNormal.Name = "btnNormal"
        Me.btnNormal.Size = New System.Drawing.Size(30, 30)
        Me.btnNormal.TabIndex = 13
        Me.btnNormal.TabStop = False
        Me.btnNormal.Visible = False
        '
        'btnInput
        '
        Me.btnInput.BackColor = System.Drawing.Color.Transparent
        Me.btnInput.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonText
        Me.btnInput.Location = New System.Drawing.Point(15, 150)
        Me.btnInput.Name = "btnInput"
        Me.btnInput.Size = New System.Drawing.Size(30, 30)
        Me.btnInput.TabIndex = 2
        Me.btnInput.TabStop = False
        '
        'btnMenu
        '
        Me.btnMenu.BackColor = System.Drawing.Color.Transparent
        Me.btnMenu.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonMenu
        Me.btnMenu.Location = New System.Drawing.Point(15, 459)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(30, 30)
        Me.btnMenu.TabIndex = 9
        Me.btnMenu.TabStop = False
        '
        'btnHome
        '
        Me.btnHome.BackColor = System.Drawing.Color.Transparent
        Me.btnHome.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonHome
        Me.btnHome.Location = New System.Drawing.Point(15, 425)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(30, 30)
        Me.btnHome.TabIndex = 8
        Me.btnHome.TabStop = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonBack
        Me.btnBack.Location = New System.Drawing.Point(15, 391)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(30, 30)
        Me.btnBack.TabIndex = 7
        Me.btnBack.TabStop = False
        '
        'btnDefinition
        '
        Me.btnDefinition.BackColor = System.Drawing.Color.Transparent
        Me.btnDefinition.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonDefinition
        Me.btnDefinition.Location = New System.Drawing.Point(15, 731)
        Me.btnDefinition.Name = "btnDefinition"
        Me.btnDefinition.Size = New System.Drawing.Size(30, 30)
        Me.btnDefinition.TabIndex = 0
        Me.btnDefinition.TabStop = False
        Me.btnDefinition.Visible = False
        '
        'btnScreenshot
        '
        Me.btnScreenshot.BackColor = System.Drawing.Color.Transparent
        Me.btnScreenshot.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonScreenshot
        Me.btnScreenshot.Location = New System.Drawing.Point(15, 218)
        Me.btnScreenshot.Name = "btnScreenshot"
        Me.btnScreenshot.Size = New System.Drawing.Size(30, 30)
        Me.btnScreenshot.TabIndex = 4
        Me.btnScreenshot.TabStop = False
        '
        'btnVideo
        '
        Me.btnVideo.BackColor = System.Drawing.Color.Transparent
        Me.btnVideo.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonVideo
        Me.btnVideo.Location = New System.Drawing.Point(15, 856)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(30, 30)
        Me.btnVideo.TabIndex = 6
        Me.btnVideo.TabStop = False
        Me.btnVideo.Visible = False
        '
        'btnRotate
        '
        Me.btnRotate.BackColor = System.Drawing.Color.Transparent
        Me.btnRotate.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonRotate
        Me.btnRotate.Location = New System.Drawing.Point(15, 322)
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Size = New System.Drawing.Size(30, 30)
        Me.btnRotate.TabIndex = 5
        Me.btnRotate.TabStop = False
        '
        'btnMore
        '
        Me.btnMore.BackColor = System.Drawing.Color.Transparent
        Me.btnMore.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonMore
        Me.btnMore.Location = New System.Drawing.Point(15, 184)
        Me.btnMore.Name = "btnMore"
        Me.btnMore.Size = New System.Drawing.Size(30, 30)
        Me.btnMore.TabIndex = 3
        Me.btnMore.TabStop = False
        '
        'pnlRecordTime
        '
        Me.pnlRecordTime.Controls.Add(Me.picRecordTime)
        Me.pnlRecordTime.Controls.Add(Me.lblRecordTime)
        Me.pnlRecordTime.Location = New System.Drawing.Point(0, 784)
        Me.pnlRecordTime.Name = "pnlRecordTime"
        Me.pnlRecordTime.Size = New System.Drawing.Size(61, 47)
        Me.pnlRecordTime.TabIndex = 0
        Me.pnlRecordTime.Visible = False
        '
        'picRecordTime
        '
        Me.picRecordTime.BackColor = System.Drawing.Color.Black
        Me.picRecordTime.Image = Global.AirClient.My.Resources.Resources.RemoteSupportRecord
        Me.picRecordTime.Location = New System.Drawing.Point(24, 11)
        Me.picRecordTime.Name = "picRecordTime"
        Me.picRecordTime.Size = New System.Drawing.Size(11, 11)
        Me.picRecordTime.TabIndex = 0
        Me.picRecordTime.TabStop = False
        '
        'lblRecordTime
        '
        Me.lblRecordTime.Font = New System.Drawing.Font("微软雅黑", 12.0!)
        Me.lblRecordTime.ForeColor = System.Drawing.Color.White
        Me.lblRecordTime.Location = New System.Drawing.Point(-1, 33)
        Me.lblRecordTime.Name = "lblRecordTime"
        Me.lblRecordTime.Size = New System.Drawing.Size(63, 14)
        Me.lblRecordTime.TabIndex = 1
        '
        'btnZoomOut
        '
        Me.btnZoomOut.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomOut.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonZoomOut
        Me.btnZoomOut.Location = New System.Drawing.Point(15, 631)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(30, 30)
        Me.btnZoomOut.TabIndex = 14
        Me.btnZoomOut.TabStop = False
        '
        'btnZoomIn
        '
        Me.btnZoomIn.BackColor = System.Drawing.Color.Transparent
        Me.btnZoomIn.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonZoomIn
        Me.btnZoomIn.Location = New System.Drawing.Point(15, 665)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(30, 30)
        Me.btnZoomIn.TabIndex = 12
        Me.btnZoomIn.TabStop = False
        '
        'btnExitAirMirror
        '
        Me.btnExitAirMirror.BackColor = System.Drawing.Color.Transparent
        Me.btnExitAirMirror.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonExit
        Me.btnExitAirMirror.Location = New System.Drawing.Point(15, 10)
        Me.btnExitAirMirror.Name = "btnExitAirMirror"
        Me.btnExitAirMirror.Size = New System.Drawing.Size(30, 30)
        Me.btnExitAirMirror.TabIndex = 0
        Me.btnExitAirMirror.TabStop = False
        '
        'btnQuality
        '
        Me.btnQuality.BackColor = System.Drawing.Color.Transparent
        Me.btnQuality.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonHigh
        Me.btnQuality.Location = New System.Drawing.Point(15, 356)
        Me.btnQuality.Name = "btnQuality"
        Me.btnQuality.Size = New System.Drawing.Size(30, 30)
        Me.btnQuality.TabIndex = 11
        Me.btnQuality.TabStop = False
        '
        'btnListening
        '
        Me.btnListening.BackColor = System.Drawing.Color.Transparent
        Me.btnListening.Default = Global.AirClient.My.Resources.Resources.FullScreenButtonListeningOn
        Me.btnListening.Location = New System.Drawing.Point(15, 252)
        Me.btnListening.Name = "btnListening"
        Me.btnListening.Size = New System.Drawing.Size(30, 30)
        Me.btnListening.TabIndex = 1
        Me.btnListening.TabStop = False
        '
        'tmrLongPress
        '
        '
        'frmFullScreenAirMirrorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 126)
        Me.Controls.Add(Me.pnlFunction)
        Me.Controls.Add(Me.txtInputBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnRightTopClose)
        Me.Controls.Add(Me.pnlExitHint)
        Me.Controls.Add(Me.pbScreenImage)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "frmFullScreenAirMirrorControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "全屏投屏"
        Me.Visible = False
        CType(Me.pbScreenImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsSaveAS.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExitHint.ResumeLayout(False)
        Me.pnlFunction.ResumeLayout(False)
        Me.pnlRecordTime.ResumeLayout(False)
        CType(Me.picRecordTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbScreenImage As System.Windows.Forms.PictureBox
    Friend WithEvents cmsSaveAS As quameVik.Components.tbContextMenuStrip
    Friend WithEvents smiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtInputBox As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnRightTopClose As quameVik.Components.tbButton
    Friend WithEvents timTopMost As System.Windows.Forms.Timer
    Friend WithEvents pnlExitHint As System.Windows.Forms.Panel
    Friend WithEvents btnClose As quameVik.Components.tbButton
    Friend WithEvents lblHint As System.Windows.Forms.Label
    Friend WithEvents timCloseExitHint As System.Windows.Forms.Timer
    Friend WithEvents smiSaveToClip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlFunction As System.Windows.Forms.Panel
    Friend WithEvents btnTaskList As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnNormal As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnInput As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnMenu As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnHome As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnBack As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnDefinition As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnScreenshot As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnVideo As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnRotate As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnMore As AirClient.tbMiddleCenterIconButton
    Friend WithEvents pnlRecordTime As System.Windows.Forms.Panel
    Friend WithEvents picRecordTime As System.Windows.Forms.PictureBox
    Friend WithEvents lblRecordTime As System.Windows.Forms.Label
    Friend WithEvents btnZoomOut As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnZoomIn As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnExitAirMirror As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnQuality As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnListening As AirClient.tbMiddleCenterIconButton
    Friend WithEvents tmrLongPress As System.Windows.Forms.Timer
End Class
