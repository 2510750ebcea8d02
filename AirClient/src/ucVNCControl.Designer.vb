<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucVNCControl
    Inherits System.Windows.Forms.UserControl

    'UserControl 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then components.Dispose()
                If cmsSaveAS IsNot Nothing Then cmsSaveAS.Dispose()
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
        Me.picScreenImage = New System.Windows.Forms.PictureBox()
        Me.pnlFunction = New System.Windows.Forms.Panel()
        Me.pnlPCFunctionBtn = New System.Windows.Forms.Panel()
        Me.pnlPhoneFunctionBtn = New System.Windows.Forms.Panel()
        Me.btnScreenshot = New tbMiddleCenterIconButton()
        Me.btnBack = New tbMiddleCenterIconButton()
        Me.btnInput = New tbMiddleCenterIconButton()
        Me.btnMenu = New tbMiddleCenterIconButton()
        Me.btnHome = New tbMiddleCenterIconButton()
        Me.cmsSaveAS = New quameVik.Components.tbContextMenuStrip()
        Me.smiSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.smiOpenFolder = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.picScreenImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picScreenImage
        '
        Me.picScreenImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(18, Byte), Integer))
        Me.picScreenImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picScreenImage.InitialImage = Global.AirClient.My.Resources.Resources.newhome_vnc_default_bg
        Me.picScreenImage.Location = New System.Drawing.Point(0, 0)
        Me.picScreenImage.Name = "picScreenImage"
        Me.picScreenImage.Size = New System.Drawing.Size(538, 488)
        Me.picScreenImage.TabIndex = 0
        Me.picScreenImage.TabStop = False
        '
        'pnlFunction
        '
        Me.pnlFunction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlFunction.BackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.pnlFunction.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlFunction.Location = New System.Drawing.Point(0, 470)
        Me.pnlFunction.Name = "pnlFunction"
        Me.pnlFunction.Size = New System.Drawing.Size(539, 20)
        Me.pnlFunction.TabIndex = 14
        '
        'pnlPCFunctionBtn
        '
        Me.pnlPCFunctionBtn.BackColor = System.Drawing.Color.Transparent
        Me.pnlPCFunctionBtn.BackgroundImage = Global.AirClient.My.Resources.Resources.vnc_bg__batch_op_pc
        Me.pnlPCFunctionBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlPCFunctionBtn.Location = New System.Drawing.Point(0, 0)
        Me.pnlPCFunctionBtn.Name = "pnlPCFunctionBtn"
        Me.pnlPCFunctionBtn.Size = New System.Drawing.Size(210, 29)
        Me.pnlPCFunctionBtn.TabIndex = 15
        '
        'pnlPhoneFunctionBtn
        '
        Me.pnlPhoneFunctionBtn.BackColor = System.Drawing.Color.Transparent
        Me.pnlPhoneFunctionBtn.BackgroundImage = Global.AirClient.My.Resources.Resources.vnc_bg__batch_op
        Me.pnlPhoneFunctionBtn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Tile
        Me.pnlPhoneFunctionBtn.Location = New System.Drawing.Point(0, 0)
        Me.pnlPhoneFunctionBtn.Name = "pnlPhoneFunctionBtn"
        Me.pnlPhoneFunctionBtn.Size = New System.Drawing.Size(210, 29)
        Me.pnlPhoneFunctionBtn.TabIndex = 15
        '
        'btnScreenshot
        '
        Me.btnScreenshot.BackColor = System.Drawing.Color.Transparent
        Me.btnScreenshot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnScreenshot.ImageMask = Global.AirClient.My.Resources.Resources.vnc_op_btn_screenshot
        Me.btnScreenshot.Location = New System.Drawing.Point(4, 2)
        Me.btnScreenshot.Name = "btnScreenshot"
        Me.btnScreenshot.Size = New System.Drawing.Size(60, 27)
        Me.btnScreenshot.TabIndex = 12
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.Transparent
        Me.btnBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBack.ImageMask = Global.AirClient.My.Resources.Resources.vnc_op_btn_back
        Me.btnBack.Location = New System.Drawing.Point(78, 2)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(60, 27)
        Me.btnBack.TabIndex = 12
        '
        'btnInput
        '
        Me.btnInput.BackColor = System.Drawing.Color.Transparent
        Me.btnInput.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnInput.ImageMask = Global.AirClient.My.Resources.Resources.vnc_op_btn_keyboard
        Me.btnInput.Location = New System.Drawing.Point(456, 2)
        Me.btnInput.Name = "btnInput"
        Me.btnInput.Size = New System.Drawing.Size(60, 27)
        Me.btnInput.TabIndex = 12
        '
        'btnMenu
        '
        Me.btnMenu.BackColor = System.Drawing.Color.Transparent
        Me.btnMenu.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnMenu.ImageMask = Global.AirClient.My.Resources.Resources.vnc_op_btn_menu
        Me.btnMenu.Location = New System.Drawing.Point(304, 2)
        Me.btnMenu.Name = "btnMenu"
        Me.btnMenu.Size = New System.Drawing.Size(60, 27)
        Me.btnMenu.TabIndex = 12
        '
        'btnHome
        '
        Me.btnHome.BackColor = System.Drawing.Color.Transparent
        Me.btnHome.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnHome.ImageMask = Global.AirClient.My.Resources.Resources.vnc_op_btn_home
        Me.btnHome.Location = New System.Drawing.Point(152, 2)
        Me.btnHome.Name = "btnHome"
        Me.btnHome.Size = New System.Drawing.Size(60, 27)
        Me.btnHome.TabIndex = 12
        '
        'cmsSaveAS
        '
        Me.cmsSaveAS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.smiSaveAs, Me.smiOpenFolder})
        Me.cmsSaveAS.Name = "cmsSaveAS"
        Me.cmsSaveAS.Size = New System.Drawing.Size(147, 48)
        '
        'smiSaveAs
        '
        Me.smiSaveAs.Name = "smiSaveAs"
        Me.smiSaveAs.Size = New System.Drawing.Size(146, 22)
        Me.smiSaveAs.Text = "Save as ..."
        '
        'smiOpenFolder
        '
        Me.smiOpenFolder.Name = "smiOpenFolder"
        Me.smiOpenFolder.Size = New System.Drawing.Size(146, 22)
        Me.smiOpenFolder.Text = "Open Folder"
        '
        'ucVNCControl
        '
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.picScreenImage)
        Me.Name = "ucVNCControl"
        Me.Size = New System.Drawing.Size(538, 488)
        CType(Me.picScreenImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picScreenImage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlFunction As System.Windows.Forms.Panel
    Friend WithEvents pnlPCFunctionBtn As System.Windows.Forms.Panel
    Friend WithEvents pnlPhoneFunctionBtn As System.Windows.Forms.Panel
    Friend WithEvents btnScreenshot As tbMiddleCenterIconButton
    Friend WithEvents btnBack As tbMiddleCenterIconButton
    Friend WithEvents btnInput As tbMiddleCenterIconButton
    Friend WithEvents btnMenu As tbMiddleCenterIconButton
    Friend WithEvents btnHome As tbMiddleCenterIconButton
    Friend WithEvents cmsSaveAS As quameVik.Components.tbContextMenuStrip
    Friend WithEvents smiSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents smiOpenFolder As System.Windows.Forms.ToolStripMenuItem

End Class
