<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucAirMirrorControl
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlFunction = New System.Windows.Forms.Panel()
        Me.btnClipBoard = New AirClient.tbMiddleCenterIconButton()
        Me.btnFileManagement = New AirClient.tbMiddleCenterIconButton()
        Me.btnRotate = New AirClient.tbMiddleCenterIconButton()
        Me.btnMore = New AirClient.tbMiddleCenterIconButton()
        Me.btnVideo = New AirClient.tbMiddleCenterIconButton()
        Me.btnDefinition = New AirClient.tbMiddleCenterIconButton()
        Me.btnFull = New AirClient.tbMiddleCenterIconButton()
        Me.btnQuality = New AirClient.tbMiddleCenterIconButton()
        Me.btnZoomOut = New AirClient.tbMiddleCenterIconButton()
        Me.btnZoomIn = New AirClient.tbMiddleCenterIconButton()
        Me.btnOrigin = New AirClient.tbMiddleCenterIconButton()
        Me.btnFit = New AirClient.tbMiddleCenterIconButton()
        Me.btnTaskList = New AirClient.tbMiddleCenterIconButton()
        Me.btnInput = New AirClient.tbMiddleCenterIconButton()
        Me.btnMenu = New AirClient.tbMiddleCenterIconButton()
        Me.btnHome = New AirClient.tbMiddleCenterIconButton()
        Me.btnBack = New AirClient.tbMiddleCenterIconButton()
        Me.btnScreenshot = New AirClient.tbMiddleCenterIconButton()
        Me.pbScreenImage = New quameVik.Components.tbPanel()
        Me.pnlAnnotation = New quameVik.Components.tbPanel()
        Me.pnlContainer = New quameVik.Components.tbPanel()
        Me.tlpTools = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDone = New quameVik.Components.tbButton()
        Me.rdbRectangle = New quameVik.Components.tbRadioButton()
        Me.btnUndo = New quameVik.Components.tbButton()
        Me.rdbCircle = New quameVik.Components.tbRadioButton()
        Me.rdbArrow = New quameVik.Components.tbRadioButton()
        Me.rdbPen = New quameVik.Components.tbRadioButton()
        Me.rdbText = New quameVik.Components.tbRadioButton()
        Me.btnDiscard = New quameVik.Components.tbButton()
        Me.picAnnotationSeperator = New quameVik.Components.tbPictureBox()
        Me.cmsSaveAS = New quameVik.Components.tbContextMenuStrip(Me.components)
        Me.smiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiSaveToClip = New System.Windows.Forms.ToolStripMenuItem()
        Me.txtInputBox = New System.Windows.Forms.TextBox()
        Me.timInputFocus = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLongPress = New System.Windows.Forms.Timer(Me.components)
        Me.btnGesture = New AirClient.tbMiddleCenterIconButton()
        Me.btnListening = New AirClient.tbMiddleCenterIconButton()
        Me.pnlFunction.SuspendLayout()
        Me.pbScreenImage.SuspendLayout()
        Me.pnlContainer.SuspendLayout()
        Me.tlpTools.SuspendLayout()
        Me.cmsSaveAS.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlFunction
        '
        Me.pnlFunction.BackColor = System.Drawing.Color.White
        Me.pnlFunction.Controls.Add(Me.btnListening)
        Me.pnlFunction.Controls.Add(Me.btnClipBoard)
        Me.pnlFunction.Controls.Add(Me.btnFileManagement)
        Me.pnlFunction.Controls.Add(Me.btnRotate)
        Me.pnlFunction.Controls.Add(Me.btnMore)
        Me.pnlFunction.Controls.Add(Me.btnVideo)
        Me.pnlFunction.Controls.Add(Me.btnDefinition)
        Me.pnlFunction.Controls.Add(Me.btnFull)
        Me.pnlFunction.Controls.Add(Me.btnQuality)
        Me.pnlFunction.Controls.Add(Me.btnZoomOut)
        Me.pnlFunction.Controls.Add(Me.btnZoomIn)
        Me.pnlFunction.Controls.Add(Me.btnOrigin)
        Me.pnlFunction.Controls.Add(Me.btnFit)
        Me.pnlFunction.Controls.Add(Me.btnTaskList)
        Me.pnlFunction.Controls.Add(Me.btnInput)
        Me.pnlFunction.Controls.Add(Me.btnMenu)
        Me.pnlFunction.Controls.Add(Me.btnHome)
        Me.pnlFunction.Controls.Add(Me.btnBack)
        Me.pnlFunction.Controls.Add(Me.btnScreenshot)
        Me.pnlFunction.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlFunction.Location = New System.Drawing.Point(0, 355)
        Me.pnlFunction.Name = "pnlFunction"
        Me.pnlFunction.Size = New System.Drawing.Size(422, 42)
        Me.pnlFunction.TabIndex = 22
        '
        'btnClipBoard
        '
        Me.btnClipBoard.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnClipBoard.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnClipBoard.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_CLIPBOARD
        Me.btnClipBoard.ImageState = quameVik.Components.ImageState.Visible
        Me.btnClipBoard.Location = New System.Drawing.Point(367, 13)
        Me.btnClipBoard.Name = "btnClipBoard"
        Me.btnClipBoard.Size = New System.Drawing.Size(18, 14)
        Me.btnClipBoard.TabIndex = 27
        Me.btnClipBoard.Visible = False
        '
        'btnFileManagement
        '
        Me.btnFileManagement.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFileManagement.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnFileManagement.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_FILEMANAGEMENT
        Me.btnFileManagement.ImageState = quameVik.Components.ImageState.Visible
        Me.btnFileManagement.Location = New System.Drawing.Point(345, 13)
        Me.btnFileManagement.Name = "btnFileManagement"
        Me.btnFileManagement.Size = New System.Drawing.Size(18, 14)
        Me.btnFileManagement.TabIndex = 27
        Me.btnFileManagement.Visible = False
        '
        'btnRotate
        '
        Me.btnRotate.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnRotate.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnRotate.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_ROTATE
        Me.btnRotate.ImageState = quameVik.Components.ImageState.Visible
        Me.btnRotate.Location = New System.Drawing.Point(323, 13)
        Me.btnRotate.Name = "btnRotate"
        Me.btnRotate.Size = New System.Drawing.Size(18, 14)
        Me.btnRotate.TabIndex = 27
        Me.btnRotate.Visible = False
        '
        'btnMore
        '
        Me.btnMore.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnMore.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnMore.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_MORE
        Me.btnMore.ImageState = quameVik.Components.ImageState.Visible
        Me.btnMore.Location = New System.Drawing.Point(301, 13)
        Me.btnMore.Name = "btnMore"
        Me.btnMore.Size = New System.Drawing.Size(18, 14)
        Me.btnMore.TabIndex = 27
        Me.btnMore.Visible = False
        '
        'btnVideo
        '
        Me.btnVideo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnVideo.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnVideo.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_VIDEO
        Me.btnVideo.ImageState = quameVik.Components.ImageState.Visible
        Me.btnVideo.Location = New System.Drawing.Point(278, 13)
        Me.btnVideo.Name = "btnVideo"
        Me.btnVideo.Size = New System.Drawing.Size(18, 14)
        Me.btnVideo.TabIndex = 27
        Me.btnVideo.Visible = False
        '
        'btnDefinition
        '
        Me.btnDefinition.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnDefinition.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnDefinition.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_切换清晰度
        Me.btnDefinition.ImageState = quameVik.Components.ImageState.Visible
        Me.btnDefinition.Location = New System.Drawing.Point(258, 13)
        Me.btnDefinition.Name = "btnDefinition"
        Me.btnDefinition.Size = New System.Drawing.Size(18, 14)
        Me.btnDefinition.TabIndex = 27
        Me.btnDefinition.Visible = False
        '
        'btnFull
        '
        Me.btnFull.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFull.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnFull.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_FULL
        Me.btnFull.ImageState = quameVik.Components.ImageState.Visible
        Me.btnFull.Location = New System.Drawing.Point(236, 13)
        Me.btnFull.Name = "btnFull"
        Me.btnFull.Size = New System.Drawing.Size(18, 14)
        Me.btnFull.TabIndex = 27
        Me.btnFull.Visible = False
        '
        'btnQuality
        '
        Me.btnQuality.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnQuality.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnQuality.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_SCREENSHOT_QUALITY_SETTING
        Me.btnQuality.ImageState = quameVik.Components.ImageState.Visible
        Me.btnQuality.Location = New System.Drawing.Point(214, 13)
        Me.btnQuality.Name = "btnQuality"
        Me.btnQuality.Size = New System.Drawing.Size(18, 14)
        Me.btnQuality.TabIndex = 27
        Me.btnQuality.Visible = False
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnZoomOut.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnZoomOut.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_ZOOM_OUT
        Me.btnZoomOut.ImageState = quameVik.Components.ImageState.Visible
        Me.btnZoomOut.Location = New System.Drawing.Point(192, 13)
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(18, 14)
        Me.btnZoomOut.TabIndex = 27
        Me.btnZoomOut.Visible = False
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnZoomIn.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnZoomIn.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_ZOOM_IN
        Me.btnZoomIn.ImageState = quameVik.Components.ImageState.Visible
        Me.btnZoomIn.Location = New System.Drawing.Point(170, 13)
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(18, 14)
        Me.btnZoomIn.TabIndex = 27
        Me.btnZoomIn.Visible = False
        '
        'btnOrigin
        '
        Me.btnOrigin.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnOrigin.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnOrigin.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_ORIGIN
        Me.btnOrigin.ImageState = quameVik.Components.ImageState.Visible
        Me.btnOrigin.Location = New System.Drawing.Point(148, 13)
        Me.btnOrigin.Name = "btnOrigin"
        Me.btnOrigin.Size = New System.Drawing.Size(18, 14)
        Me.btnOrigin.TabIndex = 27
        Me.btnOrigin.Visible = False
        '
        'btnFit
        '
        Me.btnFit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnFit.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnFit.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_FIT
        Me.btnFit.ImageState = quameVik.Components.ImageState.Visible
        Me.btnFit.Location = New System.Drawing.Point(126, 13)
        Me.btnFit.Name = "btnFit"
        Me.btnFit.Size = New System.Drawing.Size(18, 14)
        Me.btnFit.TabIndex = 27
        Me.btnFit.Visible = False
        '
        'btnTaskList
        '
        Me.btnTaskList.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnTaskList.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_TASK_LIST
        Me.btnTaskList.ImageState = quameVik.Components.ImageState.Visible
        Me.btnTaskList.Location = New System.Drawing.Point(82, 6)
        Me.btnTaskList.Name = "btnTaskList"
        Me.btnTaskList.Size = New System.Drawing.Size(28, 28)
        Me.btnTaskList.TabIndex = 11
        '
        'btnInput
        '
        Me.btnInput.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnInput.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_INPUT
        Me.btnInput.ImageState = quameVik.Components.ImageState.Visible
        Me.btnInput.Location = New System.Drawing.Point(288, 6)
        Me.btnInput.Name = "btnInput"
        Me.btnInput.Size = New System.Drawing.Size(28, 28)
        Me.btnInput.TabIndex = 12
        '
        'btnMenu
        '
        Me.btnMenu.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnMenu.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_MENU
        Me.btnMenu.ImageState = quameVik.Components.ImageState.Visible
        Me.btnMenu.Location = New System.Drawing.Point(196, 6)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(28, 28)
        Me.btnMenu.TabIndex = 10
        '
        'btnHome
        '
        Me.btnHome.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnHome.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_HOME
        Me.btnHome.ImageState = quameVik.Components.ImageState.Visible
        Me.btnHome.Location = New System.Drawing.Point(139, 6)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(28, 28)
        Me.btnHome.TabIndex = 9
        '
        'btnBack
        '
        Me.btnBack.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnBack.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_BACK
        Me.btnBack.ImageState = quameVik.Components.ImageState.Visible
        Me.btnBack.Location = New System.Drawing.Point(82, 6)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(28, 28)
        Me.btnBack.TabIndex = 9
        '
        'btnScreenshot
        '
        Me.btnScreenshot.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnScreenshot.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_SCREENSHOT
        Me.btnScreenshot.ImageState = quameVik.Components.ImageState.Visible
        Me.btnScreenshot.Location = New System.Drawing.Point(15, 6)
        Me.btnScreenshot.Name = "btnScreenshot"
        Me.btnScreenshot.Size = New System.Drawing.Size(28, 28)
        Me.btnScreenshot.TabIndex = 8
        '
        'pbScreenImage
        '
        Me.pbScreenImage.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.pbScreenImage.BackColor = System.Drawing.Color.DarkGray
        Me.pbScreenImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.pbScreenImage.Controls.Add(Me.pnlAnnotation)
        Me.pbScreenImage.Location = New System.Drawing.Point(0, 0)
        Me.pbScreenImage.Name = "pbScreenImage"
        Me.pbScreenImage.Size = New System.Drawing.Size(422, 355)
        Me.pbScreenImage.SizeMode = quameVik.Components.tbPanel.tbSizeMode.Zoom
        Me.pbScreenImage.TabIndex = 7
        '
        'pnlAnnotation
        '
        Me.pnlAnnotation.BackColor = System.Drawing.Color.Transparent
        Me.pnlAnnotation.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAnnotation.Location = New System.Drawing.Point(0, 0)
        Me.pnlAnnotation.Name = "pnlAnnotation"
        Me.pnlAnnotation.Size = New System.Drawing.Size(422, 179)
        Me.pnlAnnotation.TabIndex = 1
        Me.pnlAnnotation.Visible = False
        '
        'pnlContainer
        '
        Me.pnlContainer.BackColor = System.Drawing.Color.White
        Me.pnlContainer.Controls.Add(Me.pbScreenImage)
        Me.pnlContainer.Controls.Add(Me.tlpTools)
        Me.pnlContainer.Controls.Add(Me.picAnnotationSeperator)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(422, 397)
        Me.pnlContainer.TabIndex = 23
        '
        'tlpTools
        '
        Me.tlpTools.BackColor = System.Drawing.Color.White
        Me.tlpTools.ColumnCount = 7
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpTools.Controls.Add(Me.btnDone, 6, 0)
        Me.tlpTools.Controls.Add(Me.rdbRectangle, 3, 0)
        Me.tlpTools.Controls.Add(Me.btnUndo, 5, 0)
        Me.tlpTools.Controls.Add(Me.rdbCircle, 2, 0)
        Me.tlpTools.Controls.Add(Me.rdbArrow, 1, 0)
        Me.tlpTools.Controls.Add(Me.rdbPen, 0, 0)
        Me.tlpTools.Controls.Add(Me.rdbText, 4, 0)
        Me.tlpTools.Controls.Add(Me.btnDiscard, 6, 0)
        Me.tlpTools.Location = New System.Drawing.Point(0, 184)
        Me.tlpTools.Name = "tlpTools"
        Me.tlpTools.RowCount = 1
        Me.tlpTools.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpTools.Size = New System.Drawing.Size(420, 44)
        Me.tlpTools.TabIndex = 25
        '
        'btnDone
        '
        Me.btnDone.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDone.Location = New System.Drawing.Point(366, 13)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(51, 18)
        Me.btnDone.TabIndex = 34
        Me.btnDone.Text = "DONE"
        Me.btnDone.UseVisualStyleBackColor = True
        '
        'rdbRectangle
        '
        Me.rdbRectangle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdbRectangle.AutoSize = True
        Me.rdbRectangle.BackColor = System.Drawing.Color.Transparent
        Me.rdbRectangle.BackgroundImage = Global.AirClient.My.Resources.Resources.标注_区域
        Me.rdbRectangle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rdbRectangle.ForeColor = System.Drawing.Color.Black
        Me.rdbRectangle.ImageState = quameVik.Components.ImageState.Normal
        Me.rdbRectangle.Location = New System.Drawing.Point(126, 13)
        Me.rdbRectangle.Name = "rdbRectangle"
        Me.rdbRectangle.Size = New System.Drawing.Size(14, 18)
        Me.rdbRectangle.TabIndex = 30
        Me.rdbRectangle.TickBackColor = System.Drawing.Color.Transparent
        Me.rdbRectangle.UseVisualStyleBackColor = True
        '
        'btnUndo
        '
        Me.btnUndo.BackColor = System.Drawing.Color.LightGray
        Me.btnUndo.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnUndo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUndo.Location = New System.Drawing.Point(330, 13)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(30, 18)
        Me.btnUndo.TabIndex = 33
        Me.btnUndo.Text = "UNDO"
        Me.btnUndo.UseVisualStyleBackColor = True
        '
        'rdbCircle
        '
        Me.rdbCircle.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdbCircle.AutoSize = True
        Me.rdbCircle.BackColor = System.Drawing.Color.Transparent
        Me.rdbCircle.BackgroundImage = Global.AirClient.My.Resources.Resources.标注_圆形
        Me.rdbCircle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rdbCircle.ForeColor = System.Drawing.Color.Black
        Me.rdbCircle.ImageState = quameVik.Components.ImageState.Normal
        Me.rdbCircle.Location = New System.Drawing.Point(84, 13)
        Me.rdbCircle.Name = "rdbCircle"
        Me.rdbCircle.Size = New System.Drawing.Size(14, 18)
        Me.rdbCircle.TabIndex = 29
        Me.rdbCircle.TickBackColor = System.Drawing.Color.Transparent
        Me.rdbCircle.UseVisualStyleBackColor = True
        '
        'rdbArrow
        '
        Me.rdbArrow.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdbArrow.AutoSize = True
        Me.rdbArrow.BackColor = System.Drawing.Color.Transparent
        Me.rdbArrow.BackgroundImage = Global.AirClient.My.Resources.Resources.标注_箭头
        Me.rdbArrow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rdbArrow.ForeColor = System.Drawing.Color.Black
        Me.rdbArrow.ImageState = quameVik.Components.ImageState.Normal
        Me.rdbArrow.Location = New System.Drawing.Point(42, 13)
        Me.rdbArrow.Name = "rdbArrow"
        Me.rdbArrow.Size = New System.Drawing.Size(14, 18)
        Me.rdbArrow.TabIndex = 28
        Me.rdbArrow.TickBackColor = System.Drawing.Color.Transparent
        Me.rdbArrow.UseVisualStyleBackColor = True
        '
        'rdbPen
        '
        Me.rdbPen.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdbPen.AutoSize = True
        Me.rdbPen.BackColor = System.Drawing.Color.Transparent
        Me.rdbPen.BackgroundImage = Global.AirClient.My.Resources.Resources.标注_画笔
        Me.rdbPen.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rdbPen.ForeColor = System.Drawing.Color.Black
        Me.rdbPen.ImageState = quameVik.Components.ImageState.Normal
        Me.rdbPen.Location = New System.Drawing.Point(0, 13)
        Me.rdbPen.Name = "rdbPen"
        Me.rdbPen.Size = New System.Drawing.Size(14, 18)
        Me.rdbPen.TabIndex = 27
        Me.rdbPen.TickBackColor = System.Drawing.Color.Transparent
        Me.rdbPen.UseVisualStyleBackColor = True
        '
        'rdbText
        '
        Me.rdbText.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rdbText.AutoSize = True
        Me.rdbText.BackColor = System.Drawing.Color.Transparent
        Me.rdbText.BackgroundImage = Global.AirClient.My.Resources.Resources.标注_文字
        Me.rdbText.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.rdbText.ForeColor = System.Drawing.Color.Black
        Me.rdbText.ImageState = quameVik.Components.ImageState.Normal
        Me.rdbText.Location = New System.Drawing.Point(168, 13)
        Me.rdbText.Name = "rdbText"
        Me.rdbText.Size = New System.Drawing.Size(14, 18)
        Me.rdbText.TabIndex = 32
        Me.rdbText.TickBackColor = System.Drawing.Color.Transparent
        Me.rdbText.UseVisualStyleBackColor = True
        '
        'btnDiscard
        '
        Me.btnDiscard.BackColor = System.Drawing.Color.Gray
        Me.btnDiscard.DialogResult = System.Windows.Forms.DialogResult.None
        Me.btnDiscard.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiscard.Location = New System.Drawing.Point(366, 13)
        Me.btnDiscard.Name = "btnDiscard"
        Me.btnDiscard.Size = New System.Drawing.Size(51, 18)
        Me.btnDiscard.TabIndex = 31
        Me.btnDiscard.Text = "DISCARD"
        Me.btnDiscard.UseVisualStyleBackColor = True
        '
        'picAnnotationSeperator
        '
        Me.picAnnotationSeperator.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.picAnnotationSeperator.Image = Global.AirClient.My.Resources.Resources.标注_分隔栏
        Me.picAnnotationSeperator.ImageState = quameVik.Components.ImageState.Visible
        Me.picAnnotationSeperator.Location = New System.Drawing.Point(84, 351)
        Me.picAnnotationSeperator.Name = "picAnnotationSeperator"
        Me.picAnnotationSeperator.Size = New System.Drawing.Size(12, 3)
        Me.picAnnotationSeperator.TabIndex = 28
        Me.picAnnotationSeperator.Text = "tbPictureBox1"
        '
        'cmsSaveAS
        '
        Me.cmsSaveAS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiSaveAs, Me.smiOpenFolder, Me.smiSaveToClip})
        Me.cmsSaveAS.Name = "cmsSaveAS"
        Me.cmsSaveAS.Size = New System.Drawing.Size(165, 70)
        '
        'smiSaveAs
        '
        Me.smiSaveAs.Name = "smiSaveAs"
        Me.smiSaveAs.Size = New System.Drawing.Size(164, 22)
        Me.smiSaveAs.Text = "SAVE_AS...."
        '
        'smiOpenFolder
        '
        Me.smiOpenFolder.Name = "smiOpenFolder"
        Me.smiOpenFolder.Size = New System.Drawing.Size(164, 22)
        Me.smiOpenFolder.Text = "OPEN_FOLDER"
        '
        'smiSaveToClip
        '
        Me.smiSaveToClip.Name = "smiSaveToClip"
        Me.smiSaveToClip.Size = New System.Drawing.Size(164, 22)
        Me.smiSaveToClip.Text = "SAVE_TO_CLIP"
        '
        'txtInputBox
        '
        Me.txtInputBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtInputBox.Location = New System.Drawing.Point(0, 0)
        Me.txtInputBox.Name = "txtInputBox"
        Me.txtInputBox.Size = New System.Drawing.Size(100, 22)
        Me.txtInputBox.TabIndex = 24
        Me.txtInputBox.Visible = False
        '
        'timInputFocus
        '
        '
        'tmrLongPress
        '
        '
        'btnGesture
        '
        Me.btnGesture.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnGesture.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnGesture.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_GESTUREtry
        Me.btnGesture.ImageState = quameVik.Components.ImageState.Visible
        Me.btnGesture.Location = New System.Drawing.Point(214, 13)
        Me.btnGesture.Name = "btnGesture"
        Me.btnGesture.Size = New System.Drawing.Size(18, 14)
        Me.btnGesture.TabIndex = 27
        Me.btnGesture.Visible = False
        '
        'btnListening
        '
        Me.btnListening.BackgroundImage = Global.AirClient.My.Resources.Resources.AirMirror功能条_点击截取设置
        Me.btnListening.Image = Global.AirClient.My.Resources.Resources.AirMirror功能条_LISTENING
        Me.btnListening.ImageState = quameVik.Components.ImageState.Visible
        Me.btnListening.Location = New System.Drawing.Point(235, 6)
        Me.btnListening.Name = "btnListening"
        Me.btnListening.Size = New System.Drawing.Size(28, 28)
        Me.btnListening.TabIndex = 28
        '
        'ucAirMirrorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtInputBox)
        Me.Controls.Add(Me.pnlContainer)
        Me.Controls.Add(Me.pnlFunction)
        Me.Name = "ucAirMirrorControl"
        Me.Size = New System.Drawing.Size(422, 397)
        Me.pnlFunction.ResumeLayout(False)
        Me.pbScreenImage.ResumeLayout(False)
        Me.pnlContainer.ResumeLayout(False)
        Me.tlpTools.ResumeLayout(False)
        Me.tlpTools.PerformLayout()
        Me.cmsSaveAS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlFunction As System.Windows.Forms.Panel
    Friend WithEvents btnTaskList As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnInput As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnMenu As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnHome As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnBack As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnScreenshot As AirClient.tbMiddleCenterIconButton
    Friend WithEvents pbScreenImage As quameVik.Components.tbPanel
    Friend WithEvents cmsSaveAS As quameVik.Components.tbContextMenuStrip
    Friend WithEvents smiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiOpenFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnFull As AirClient.tbMiddleCenterIconButton
    Friend WithEvents txtInputBox As System.Windows.Forms.TextBox
    Friend WithEvents timInputFocus As System.Windows.Forms.Timer
    Friend WithEvents smiSaveToClip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDefinition As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnVideo As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnMore As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnRotate As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnFileManagement As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnClipBoard As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnQuality As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnZoomOut As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnZoomIn As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnOrigin As AirClient.tbMiddleCenterIconButton
    Friend WithEvents btnFit As AirClient.tbMiddleCenterIconButton
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents tlpTools As TableLayoutPanel
    Friend WithEvents btnDone As quameVik.Components.tbButton
    Friend WithEvents rdbRectangle As quameVik.Components.tbRadioButton
    Friend WithEvents btnUndo As quameVik.Components.tbButton
    Friend WithEvents rdbCircle As quameVik.Components.tbRadioButton
    Friend WithEvents rdbArrow As quameVik.Components.tbRadioButton
    Friend WithEvents rdbPen As quameVik.Components.tbRadioButton
    Friend WithEvents rdbText As quameVik.Components.tbRadioButton
    Friend WithEvents btnDiscard As quameVik.Components.tbButton
    Friend WithEvents pnlAnnotation As quameVik.Components.tbPanel
    Friend WithEvents picAnnotationSeperator As quameVik.Components.tbPictureBox
    Friend WithEvents tmrLongPress As Timer
    Friend WithEvents btnGesture As tbMiddleCenterIconButton
    Friend WithEvents btnListening As tbMiddleCenterIconButton
End Class
