<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFile
    Inherits AirClient.frmAirBase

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFile))
        Me.components = New System.ComponentModel.Container()
        Me.pnlMain = New quameVik.Components.tbPanel()
        Me.pnlLoadingFail = New System.Windows.Forms.Panel()
        Me.lblLoadingFailure = New AirClient.tbMultilineLable()
        Me.btnRetry = New quameVik.Components.tbButton()
        Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
        Me.pnlNoContacts = New System.Windows.Forms.Panel()
        Me.lblNoRow = New AirClient.tbMultilineLable()
        Me.btnNoRowRetry = New quameVik.Components.tbButton()
        Me.picNoRow = New System.Windows.Forms.PictureBox()
        Me.pnlNoPermission = New System.Windows.Forms.Panel()
        Me.lblNoPermission = New AirClient.tbMultilineLable()
        Me.btnNoPermissionRetry = New quameVik.Components.tbButton()
        Me.picNoPermission = New System.Windows.Forms.PictureBox()
        Me.UcGuidanceBindingDevice1 = New AirClient.ucGuidanceBindingDevice()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.picLoading = New quameVik.Components.tbPictureBox()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.txtSearchContacts = New quameVik.Components.tbSearch()
        Me.btnFilter = New quameVik.Components.tbButton()
        Me.pnlDevice = New System.Windows.Forms.Panel()
        Me.pnlFileEmpty = New quameVik.Components.tbPanel()
        Me.lblNoMessage = New System.Windows.Forms.Label()
        Me.picNoMessage = New System.Windows.Forms.PictureBox()
        Me.pnlContainer = New quameVik.Components.tbPanel()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.pnlDeviceUpdate = New System.Windows.Forms.Panel()
        Me.pnlNoCallLog = New System.Windows.Forms.Panel()
        Me.lblNoRowsdfsdfs = New System.Windows.Forms.Label()
        Me.tlpTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlShowAllDevice = New quameVik.Components.tbPanel()
        Me.pnlPushTitle = New quameVik.Components.tbPanel()
        Me.pnlGroups = New quameVik.Components.tbPanel()
        Me.pnlNoSearchContacts = New System.Windows.Forms.Panel()
        Me.picNoSearch = New System.Windows.Forms.PictureBox()
        Me.lblNoSearch = New System.Windows.Forms.Label()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilter = New AirClient.AirContactContextMenuStrip()
        Me.pnlScrollPanel = New quameVik.Components.tbPanel()
        Me.pnlTitle = New quameVik.Components.tbPanel()
        Me.pnlResize = New System.Windows.Forms.Panel()
        Me.panelStore = New quameVik.Components.tbPanel()
        Me.tbDataGridContacts = New quameVik.Components.tbDataGridViewEx()
        Me.pnlMain.SuspendLayout()
        Me.pnlLoadingFail.SuspendLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNoContacts.SuspendLayout()
        CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNoPermission.SuspendLayout()
        CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpMain.SuspendLayout()
        Me.pnlSearch.SuspendLayout()
        Me.pnlFileEmpty.SuspendLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlContainer.SuspendLayout()
        Me.pnlNoCallLog.SuspendLayout()
        Me.tlpTitle.SuspendLayout()
        Me.pnlNoSearchContacts.SuspendLayout()
        CType(Me.picNoSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.BottomBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.pnlMain.Controls.Add(Me.pnlLoadingFail)
        Me.pnlMain.Controls.Add(Me.pnlNoContacts)
        Me.pnlMain.Controls.Add(Me.pnlNoPermission)
        Me.pnlMain.Controls.Add(Me.UcGuidanceBindingDevice1)
        Me.pnlMain.Controls.Add(Me.tlpMain)
        Me.pnlMain.Controls.Add(Me.pnlFileEmpty)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.LeftBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.RightBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.pnlMain.ShowBottomBorder = True
        Me.pnlMain.ShowLeftBorder = True
        Me.pnlMain.ShowRightBorder = True
        Me.pnlMain.ShowTopBorder = True
        Me.pnlMain.Size = New System.Drawing.Size(879, 419)
        Me.pnlMain.TopBorderColor = System.Drawing.Color.FromArgb(CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer), CType(CType(205, Byte), Integer))
        Me.pnlMain.XRadius = 0
        Me.pnlMain.YRadius = 0
        '
        'pnlLoadingFail
        '
        Me.pnlLoadingFail.BackColor = System.Drawing.Color.White
        Me.pnlLoadingFail.Controls.Add(Me.lblLoadingFailure)
        Me.pnlLoadingFail.Controls.Add(Me.btnRetry)
        Me.pnlLoadingFail.Controls.Add(Me.picLoadingFailure)
        Me.pnlLoadingFail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoadingFail.Location = New System.Drawing.Point(0, 83)
        Me.pnlLoadingFail.Name = "pnlLoadingFail"
        Me.pnlLoadingFail.Size = New System.Drawing.Size(879, 336)
        Me.pnlLoadingFail.TabIndex = 8
        Me.pnlLoadingFail.Visible = False
        '
        'lblLoadingFailure
        '
        Me.lblLoadingFailure.AutoSize = True
        Me.lblLoadingFailure.AutoSizeLength = 1000
        Me.lblLoadingFailure.BackColor = System.Drawing.Color.Transparent
        Me.lblLoadingFailure.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblLoadingFailure.FirstLineHeight = 50
        Me.lblLoadingFailure.Font = New System.Drawing.Font("微软雅黑", 13.0!)
        Me.lblLoadingFailure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblLoadingFailure.IsWrapText = False
        Me.lblLoadingFailure.Limit = 70
        Me.lblLoadingFailure.LineHeight = 30
        Me.lblLoadingFailure.Location = New System.Drawing.Point(246, 200)
        Me.lblLoadingFailure.Name = "lblLoadingFailure"
        Me.lblLoadingFailure.Size = New System.Drawing.Size(400, 33)
        Me.lblLoadingFailure.TabIndex = 10
        Me.lblLoadingFailure.Text = "加载联系人失败！"
        Me.lblLoadingFailure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRetry
        '
        Me.btnRetry.BackColorEx = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRetry.ForeColorEx = System.Drawing.Color.White
        Me.btnRetry.IsSelected = False
        Me.btnRetry.LastState = quameVik.Components.ImageState.Normal
        Me.btnRetry.Location = New System.Drawing.Point(246, 278)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.ShowBorder = False
        Me.btnRetry.Size = New System.Drawing.Size(160, 36)
        Me.btnRetry.TabIndex = 13
        Me.btnRetry.Text = "重新加载"
        Me.btnRetry.UseVisualStyleBackColor = True
        '
        'picLoadingFailure
        '
        Me.picLoadingFailure.BackColor = System.Drawing.Color.White
        Me.picLoadingFailure.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picLoadingFailure.Dock = System.Windows.Forms.DockStyle.Top
        Me.picLoadingFailure.Image = Global.AirClient.My.Resources.Resources.loading_fail
        Me.picLoadingFailure.Location = New System.Drawing.Point(0, 0)
        Me.picLoadingFailure.Name = "picLoadingFailure"
        Me.picLoadingFailure.Size = New System.Drawing.Size(879, 176)
        Me.picLoadingFailure.TabIndex = 9
        Me.picLoadingFailure.TabStop = False
        '
        'pnlNoContacts
        '
        Me.pnlNoContacts.BackColor = System.Drawing.Color.White
        Me.pnlNoContacts.Controls.Add(Me.lblNoRow)
        Me.pnlNoContacts.Controls.Add(Me.btnNoRowRetry)
        Me.pnlNoContacts.Controls.Add(Me.picNoRow)
        Me.pnlNoContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoContacts.Location = New System.Drawing.Point(0, 83)
        Me.pnlNoContacts.Name = "pnlNoContacts"
        Me.pnlNoContacts.Size = New System.Drawing.Size(879, 336)
        Me.pnlNoContacts.TabIndex = 10
        Me.pnlNoContacts.Visible = False
        '
        'lblNoRow
        '
        Me.lblNoRow.AutoSize = True
        Me.lblNoRow.AutoSizeLength = 1000
        Me.lblNoRow.BackColor = System.Drawing.Color.Transparent
        Me.lblNoRow.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblNoRow.FirstLineHeight = 50
        Me.lblNoRow.Font = New System.Drawing.Font("微软雅黑", 13.0!)
        Me.lblNoRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoRow.IsWrapText = False
        Me.lblNoRow.Limit = 70
        Me.lblNoRow.LineHeight = 30
        Me.lblNoRow.Location = New System.Drawing.Point(246, 200)
        Me.lblNoRow.Name = "lblNoRow"
        Me.lblNoRow.Size = New System.Drawing.Size(400, 33)
        Me.lblNoRow.TabIndex = 10
        Me.lblNoRow.Text = "该设备没有联系人！"
        Me.lblNoRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNoRowRetry
        '
        Me.btnNoRowRetry.BackColorEx = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnNoRowRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoRowRetry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNoRowRetry.ForeColorEx = System.Drawing.Color.White
        Me.btnNoRowRetry.IsSelected = False
        Me.btnNoRowRetry.LastState = quameVik.Components.ImageState.Normal
        Me.btnNoRowRetry.Location = New System.Drawing.Point(246, 278)
        Me.btnNoRowRetry.Name = "btnNoRowRetry"
        Me.btnNoRowRetry.ShowBorder = False
        Me.btnNoRowRetry.Size = New System.Drawing.Size(160, 36)
        Me.btnNoRowRetry.TabIndex = 13
        Me.btnNoRowRetry.Text = "重新加载"
        Me.btnNoRowRetry.UseVisualStyleBackColor = True
        '
        'picNoRow
        '
        Me.picNoRow.BackColor = System.Drawing.Color.White
        Me.picNoRow.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picNoRow.Dock = System.Windows.Forms.DockStyle.Top
        Me.picNoRow.Image = Global.AirClient.My.Resources.Resources.loading_fail
        Me.picNoRow.Location = New System.Drawing.Point(0, 0)
        Me.picNoRow.Name = "picNoRow"
        Me.picNoRow.Size = New System.Drawing.Size(879, 176)
        Me.picNoRow.TabIndex = 9
        Me.picNoRow.TabStop = False
        '
        'pnlNoPermission
        '
        Me.pnlNoPermission.BackColor = System.Drawing.Color.White
        Me.pnlNoPermission.Controls.Add(Me.lblNoPermission)
        Me.pnlNoPermission.Controls.Add(Me.btnNoPermissionRetry)
        Me.pnlNoPermission.Controls.Add(Me.picNoPermission)
        Me.pnlNoPermission.Location = New System.Drawing.Point(365, 330)
        Me.pnlNoPermission.Name = "pnlNoPermission"
        Me.pnlNoPermission.Size = New System.Drawing.Size(150, 160)
        Me.pnlNoPermission.TabIndex = 11
        Me.pnlNoPermission.Visible = False
        '
        'lblNoPermission
        '
        Me.lblNoPermission.BackColor = System.Drawing.Color.Transparent
        Me.lblNoPermission.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lblNoPermission.FirstLineHeight = 35
        Me.lblNoPermission.Font = New System.Drawing.Font("微软雅黑", 10.0!)
        Me.lblNoPermission.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoPermission.IsWrapText = False
        Me.lblNoPermission.Limit = 15
        Me.lblNoPermission.LineHeight = 25
        Me.lblNoPermission.Location = New System.Drawing.Point(1, 82)
        Me.lblNoPermission.Name = "lblNoPermission"
        Me.lblNoPermission.Size = New System.Drawing.Size(150, 25)
        Me.lblNoPermission.TabIndex = 10
        Me.lblNoPermission.Text = "需要授予访问权限才能查看"
        Me.lblNoPermission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnNoPermissionRetry
        '
        Me.btnNoPermissionRetry.BackColorEx = System.Drawing.Color.FromArgb(CType(CType(28, Byte), Integer), CType(CType(172, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.btnNoPermissionRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoPermissionRetry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNoPermissionRetry.ForeColorEx = System.Drawing.Color.White
        Me.btnNoPermissionRetry.IsSelected = False
        Me.btnNoPermissionRetry.LastState = quameVik.Components.ImageState.Normal
        Me.btnNoPermissionRetry.Location = New System.Drawing.Point(1, 120)
        Me.btnNoPermissionRetry.Name = "btnNoPermissionRetry"
        Me.btnNoPermissionRetry.ShowBorder = False
        Me.btnNoPermissionRetry.Size = New System.Drawing.Size(150, 36)
        Me.btnNoPermissionRetry.TabIndex = 13
        Me.btnNoPermissionRetry.Text = "重新加载"
        Me.btnNoPermissionRetry.UseVisualStyleBackColor = True
        '
        'picNoPermission
        '
        Me.picNoPermission.BackColor = System.Drawing.Color.White
        Me.picNoPermission.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.picNoPermission.Dock = System.Windows.Forms.DockStyle.Top
        Me.picNoPermission.Image = CType(resources.GetObject("picNoPermission.Image"), System.Drawing.Image)
        Me.picNoPermission.Location = New System.Drawing.Point(0, 0)
        Me.picNoPermission.Name = "picNoPermission"
        Me.picNoPermission.Size = New System.Drawing.Size(150, 82)
        Me.picNoPermission.TabIndex = 9
        Me.picNoPermission.TabStop = False
        '
        'UcGuidanceBindingDevice1
        '
        Me.UcGuidanceBindingDevice1.BackColor = System.Drawing.Color.White
        Me.UcGuidanceBindingDevice1.BackgroundImage = CType(resources.GetObject("UcGuidanceBindingDevice1.BackgroundImage"), System.Drawing.Image)
        Me.UcGuidanceBindingDevice1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcGuidanceBindingDevice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDevice1.Location = New System.Drawing.Point(0, 83)
        Me.UcGuidanceBindingDevice1.Name = "UcGuidanceBindingDevice1"
        Me.UcGuidanceBindingDevice1.Size = New System.Drawing.Size(879, 336)
        Me.UcGuidanceBindingDevice1.TabIndex = 23
        Me.UcGuidanceBindingDevice1.Visible = False
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 5
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 300.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 11.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.picLoading, 2, 0)
        Me.tlpMain.Controls.Add(Me.pnlSearch, 0, 0)
        Me.tlpMain.Controls.Add(Me.pnlDevice, 0, 2)
        Me.tlpMain.Controls.Add(Me.pnlContainer, 4, 2)
        Me.tlpMain.Controls.Add(Me.pnlSplit, 3, 2)
        Me.tlpMain.Controls.Add(Me.pnlDeviceUpdate, 0, 3)
        Me.tlpMain.Controls.Add(Me.pnlNoCallLog, 4, 1)
        Me.tlpMain.Controls.Add(Me.tlpTitle, 4, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 4
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpMain.Size = New System.Drawing.Size(879, 419)
        Me.tlpMain.TabIndex = 28
        '
        'picLoading
        '
        Me.picLoading.AdjustSizeByContent = False
        Me.tlpMain.SetColumnSpan(Me.picLoading, 2)
        Me.picLoading.DisplayImage = Global.AirClient.My.Resources.Resources.loading
        Me.picLoading.Dock = System.Windows.Forms.DockStyle.Top
        Me.picLoading.Location = New System.Drawing.Point(0, -1000)
        Me.picLoading.Margin = New System.Windows.Forms.Padding(0)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.NeedKeepHandCursor = False
        Me.picLoading.ShowPressed = False
        Me.picLoading.Size = New System.Drawing.Size(316, 1000)
        Me.picLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picLoading.TabIndex = 29
        Me.picLoading.TabStop = False
        Me.picLoading.Visible = False
        '
        'pnlSearch
        '
        Me.pnlSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.pnlSearch.Controls.Add(Me.txtSearchContacts)
        Me.tlpMain.SetColumnSpan(Me.pnlSearch, 4)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSearch.Location = New System.Drawing.Point(0, -1000)
        Me.pnlSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(879, 1000)
        Me.pnlSearch.TabIndex = 26
        Me.pnlSearch.Visible = False
        '
        'txtSearchContacts
        '
        Me.txtSearchContacts.BackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.txtSearchContacts.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSearchContacts.ForeColor = System.Drawing.Color.White
        Me.txtSearchContacts.LineColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(194, Byte), Integer))
        Me.txtSearchContacts.LineColorWithText = System.Drawing.Color.White
        Me.txtSearchContacts.Location = New System.Drawing.Point(0, 11)
        Me.txtSearchContacts.Name = "txtSearchContacts"
        Me.txtSearchContacts.NeedClick = False
        Me.txtSearchContacts.NewTextColor = System.Drawing.Color.White
        Me.txtSearchContacts.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtSearchContacts.ShowLeftView = True
        Me.txtSearchContacts.Size = New System.Drawing.Size(271, 25)
        Me.txtSearchContacts.TabIndex = 23
        Me.txtSearchContacts.Text = "搜索"
        Me.txtSearchContacts.ZoomSize = New System.Drawing.Size(16, 16)
        '
        'btnFilter
        '
        Me.btnFilter.BackColorEx = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.btnFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFilter.Image = Global.AirClient.My.Resources.Resources.filter_icon
        Me.btnFilter.ImageBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.btnFilter.ImageHighLightBackColor = System.Drawing.Color.FromArgb(CType(CType(32, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(217, Byte), Integer))
        Me.btnFilter.ImageHoverBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnFilter.ImageSelectedBackColor = System.Drawing.Color.FromArgb(CType(CType(82, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.btnFilter.IsSelected = False
        Me.btnFilter.LastState = quameVik.Components.ImageState.Normal
        Me.btnFilter.Location = New System.Drawing.Point(0, 0)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.ShowBorder = False
        Me.btnFilter.Size = New System.Drawing.Size(49, 49)
        Me.btnFilter.TabIndex = 0
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'pnlDevice
        '
        Me.tlpMain.SetColumnSpan(Me.pnlDevice, 2)
        Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDevice.Location = New System.Drawing.Point(0, 49)
        Me.pnlDevice.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDevice.Name = "pnlDevice"
        Me.tlpMain.SetRowSpan(Me.pnlDevice, 2)
        Me.pnlDevice.Size = New System.Drawing.Size(316, 370)
        Me.pnlDevice.TabIndex = 27
        Me.pnlDevice.Controls.Add(Me.pnlScrollPanel)
        '
        'pnlScrollPanel
        '
        Me.pnlScrollPanel.AutoScroll = True
        Me.pnlScrollPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlScrollPanel.Name = "pnlScrollPanel"
        '
        'pnlFileEmpty
        '
        Me.pnlFileEmpty.BackColor = System.Drawing.Color.White
        Me.pnlFileEmpty.Controls.Add(Me.lblNoMessage)
        Me.pnlFileEmpty.Controls.Add(Me.picNoMessage)
        Me.pnlFileEmpty.Location = New System.Drawing.Point(365, 330)
        Me.pnlFileEmpty.Name = "pnlFileEmpty"
        Me.pnlFileEmpty.Size = New System.Drawing.Size(150, 150)
        Me.pnlFileEmpty.TabIndex = 27
        Me.pnlFileEmpty.Visible = False
        '
        'lblNoMessage
        '
        Me.lblNoMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoMessage.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNoMessage.Font = New System.Drawing.Font("微软雅黑", 14.0!)
        Me.lblNoMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoMessage.Location = New System.Drawing.Point(0, 100)
        Me.lblNoMessage.Name = "lblNoMessage"
        Me.lblNoMessage.Size = New System.Drawing.Size(150, 50)
        Me.lblNoMessage.TabIndex = 10
        Me.lblNoMessage.Text = "空空如也"
        Me.lblNoMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNoMessage
        '
        Me.picNoMessage.BackColor = System.Drawing.Color.White
        Me.picNoMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picNoMessage.Location = New System.Drawing.Point(0, 0)
        Me.picNoMessage.Name = "picNoMessage"
        Me.picNoMessage.Size = New System.Drawing.Size(150, 150)
        Me.picNoMessage.TabIndex = 9
        Me.picNoMessage.TabStop = False
        '
        'pnlContainer
        '
        Me.pnlContainer.BackColor = System.Drawing.Color.White
        Me.pnlContainer.BorderColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(326, 49)
        Me.pnlContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlContainer.Name = "pnlContainer"
        Me.tlpMain.SetRowSpan(Me.pnlContainer, 2)
        Me.pnlContainer.ShowBorder = True
        Me.pnlContainer.Size = New System.Drawing.Size(553, 370)
        Me.pnlContainer.TabIndex = 22
        Me.pnlContainer.Controls.Add(Me.panelStore)
        Me.pnlContainer.Controls.Add(Me.pnlTitle)
        Me.pnlContainer.Controls.Add(Me.pnlResize)
        '
        'pnlTitle
        '
        Me.pnlTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTitle.Name = "pnlTitle"
        Me.pnlTitle.Size = New System.Drawing.Size(553, 33)
        Me.pnlTitle.Visible = False
        '
        'pnlResize
        '
        Me.pnlResize.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlResize.Name = "pnlResize"
        Me.pnlResize.Size = New System.Drawing.Size(553, 4)
        Me.pnlResize.Visible = False
        '
        'panelStore
        '
        Me.panelStore.Controls.Add(Me.tbDataGridContacts)
        Me.panelStore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelStore.Name = "panelStore"
        Me.panelStore.Visible = False
        '
        'tbDataGridContacts
        '
        Me.tbDataGridContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbDataGridContacts.Name = "tbDataGridContacts"
        Me.tbDataGridContacts.Visible = False
        '
        'pnlSplit
        '
        Me.pnlSplit.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSplit.Location = New System.Drawing.Point(316, 49)
        Me.pnlSplit.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlSplit.Name = "pnlSplit"
        Me.tlpMain.SetRowSpan(Me.pnlSplit, 2)
        Me.pnlSplit.Size = New System.Drawing.Size(10, 370)
        Me.pnlSplit.TabIndex = 23
        '
        'pnlDeviceUpdate
        '
        Me.tlpMain.SetColumnSpan(Me.pnlDeviceUpdate, 5)
        Me.pnlDeviceUpdate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDeviceUpdate.Location = New System.Drawing.Point(0, 419)
        Me.pnlDeviceUpdate.Name = "pnlDeviceUpdate"
        Me.pnlDeviceUpdate.Size = New System.Drawing.Size(879, 0)
        Me.pnlDeviceUpdate.TabIndex = 17
        '
        'pnlNoCallLog
        '
        Me.pnlNoCallLog.BackColor = System.Drawing.Color.White
        Me.pnlNoCallLog.Controls.Add(Me.lblNoRowsdfsdfs)
        Me.pnlNoCallLog.Location = New System.Drawing.Point(724, 452)
        Me.pnlNoCallLog.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNoCallLog.Name = "pnlNoCallLog"
        Me.pnlNoCallLog.Size = New System.Drawing.Size(258, 49)
        Me.pnlNoCallLog.TabIndex = 28
        Me.pnlNoCallLog.Visible = False
        '
        'lblNoRowsdfsdfs
        '
        Me.lblNoRowsdfsdfs.BackColor = System.Drawing.Color.White
        Me.lblNoRowsdfsdfs.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoRowsdfsdfs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNoRowsdfsdfs.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.lblNoRowsdfsdfs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoRowsdfsdfs.Location = New System.Drawing.Point(0, 0)
        Me.lblNoRowsdfsdfs.Name = "lblNoRowsdfsdfs"
        Me.lblNoRowsdfsdfs.Size = New System.Drawing.Size(257, 48)
        Me.lblNoRowsdfsdfs.TabIndex = 26
        Me.lblNoRowsdfsdfs.Text = "没有记录"
        Me.lblNoRowsdfsdfs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tlpTitle
        '
        Me.tlpTitle.ColumnCount = 1
        Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTitle.Controls.Add(Me.pnlShowAllDevice, 0, 2)
        Me.tlpTitle.Controls.Add(Me.pnlPushTitle, 0, 0)
        Me.tlpTitle.Controls.Add(Me.pnlGroups, 0, 1)
        Me.tlpTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTitle.Location = New System.Drawing.Point(724, 0)
        Me.tlpTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpTitle.Name = "tlpTitle"
        Me.tlpTitle.RowCount = 4
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
        Me.tlpTitle.Size = New System.Drawing.Size(155, 0)
        Me.tlpTitle.TabIndex = 29
        '
        'pnlShowAllDevice
        '
        Me.pnlShowAllDevice.BorderColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.pnlShowAllDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShowAllDevice.Location = New System.Drawing.Point(0, 0)
        Me.pnlShowAllDevice.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlShowAllDevice.Name = "pnlShowAllDevice"
        Me.pnlShowAllDevice.ShowBorder = False
        Me.pnlShowAllDevice.Size = New System.Drawing.Size(155, 0)
        Me.pnlShowAllDevice.TabIndex = 25
        Me.pnlShowAllDevice.Visible = False
        '
        'pnlPushTitle
        '
        Me.pnlPushTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPushTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlPushTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlPushTitle.Name = "pnlPushTitle"
        Me.pnlPushTitle.ShowBorder = False
        Me.pnlPushTitle.Size = New System.Drawing.Size(155, 0)
        Me.pnlPushTitle.TabIndex = 28
        '
        'pnlGroups
        '
        Me.pnlGroups.BorderColor = System.Drawing.Color.FromArgb(CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer), CType(CType(134, Byte), Integer))
        Me.pnlGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGroups.Location = New System.Drawing.Point(0, 0)
        Me.pnlGroups.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlGroups.Name = "pnlGroups"
        Me.pnlGroups.ShowBorder = False
        Me.pnlGroups.Size = New System.Drawing.Size(155, 0)
        Me.pnlGroups.TabIndex = 27
        '
        'pnlNoSearchContacts
        '
        Me.pnlNoSearchContacts.BackColor = System.Drawing.Color.White
        Me.pnlNoSearchContacts.Controls.Add(Me.picNoSearch)
        Me.pnlNoSearchContacts.Controls.Add(Me.lblNoSearch)
        Me.pnlNoSearchContacts.Location = New System.Drawing.Point(587, 243)
        Me.pnlNoSearchContacts.Name = "pnlNoSearchContacts"
        Me.pnlNoSearchContacts.Size = New System.Drawing.Size(150, 126)
        Me.pnlNoSearchContacts.TabIndex = 15
        Me.pnlNoSearchContacts.Visible = False
        '
        'picNoSearch
        '
        Me.picNoSearch.BackColor = System.Drawing.Color.White
        Me.picNoSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.picNoSearch.Image = Global.AirClient.My.Resources.Resources.search_file_empty
        Me.picNoSearch.Location = New System.Drawing.Point(0, 0)
        Me.picNoSearch.Name = "picNoSearch"
        Me.picNoSearch.Size = New System.Drawing.Size(150, 85)
        Me.picNoSearch.TabIndex = 9
        Me.picNoSearch.TabStop = False
        '
        'lblNoSearch
        '
        Me.lblNoSearch.BackColor = System.Drawing.Color.White
        Me.lblNoSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNoSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNoSearch.Font = New System.Drawing.Font("微软雅黑", 9.0!)
        Me.lblNoSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoSearch.Location = New System.Drawing.Point(0, 0)
        Me.lblNoSearch.Name = "lblNoSearch"
        Me.lblNoSearch.Size = New System.Drawing.Size(150, 126)
        Me.lblNoSearch.TabIndex = 10
        Me.lblNoSearch.Text = "没有搜索到联系人"
        Me.lblNoSearch.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Image = Global.AirClient.My.Resources.Resources.map
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(32, 19)
        '
        'mnuFilter
        '
        Me.mnuFilter.Name = "mnuFilter"
        Me.mnuFilter.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.mnuFilter.ShowCheckMargin = True
        Me.mnuFilter.ShowImageMargin = False
        Me.mnuFilter.Size = New System.Drawing.Size(61, 4)
        '
        'frmFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 17.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmFile"
        Me.Size = New System.Drawing.Size(879, 419)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlLoadingFail.ResumeLayout(False)
        Me.pnlLoadingFail.PerformLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNoContacts.ResumeLayout(False)
        Me.pnlNoContacts.PerformLayout()
        CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNoPermission.ResumeLayout(False)
        CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpMain.ResumeLayout(False)
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlFileEmpty.ResumeLayout(False)
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlContainer.ResumeLayout(False)
        Me.pnlNoCallLog.ResumeLayout(False)
        Me.tlpTitle.ResumeLayout(False)
        Me.pnlNoSearchContacts.ResumeLayout(False)
        CType(Me.picNoSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As quameVik.Components.tbPanel
    Friend WithEvents pnlLoadingFail As System.Windows.Forms.Panel
    Friend WithEvents lblLoadingFailure As AirClient.tbMultilineLable
    Friend WithEvents btnRetry As quameVik.Components.tbButton
    Friend WithEvents picLoadingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoContacts As System.Windows.Forms.Panel
    Friend WithEvents lblNoRow As AirClient.tbMultilineLable
    Friend WithEvents btnNoRowRetry As quameVik.Components.tbButton
    Friend WithEvents picNoRow As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoPermission As System.Windows.Forms.Panel
    Friend WithEvents lblNoPermission As AirClient.tbMultilineLable
    Friend WithEvents btnNoPermissionRetry As quameVik.Components.tbButton
    Friend WithEvents picNoPermission As System.Windows.Forms.PictureBox
    Friend WithEvents UcGuidanceBindingDevice1 As AirClient.ucGuidanceBindingDevice
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents picLoading As quameVik.Components.tbPictureBox
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents txtSearchContacts As quameVik.Components.tbSearch
    Friend WithEvents btnFilter As quameVik.Components.tbButton
    Friend WithEvents pnlDevice As System.Windows.Forms.Panel
    Friend WithEvents pnlFileEmpty As quameVik.Components.tbPanel
    Friend WithEvents lblNoMessage As System.Windows.Forms.Label
    Friend WithEvents picNoMessage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents pnlDeviceUpdate As System.Windows.Forms.Panel
    Friend WithEvents pnlNoCallLog As System.Windows.Forms.Panel
    Friend WithEvents lblNoRowsdfsdfs As System.Windows.Forms.Label
    Friend WithEvents tlpTitle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlShowAllDevice As quameVik.Components.tbPanel
    Friend WithEvents pnlPushTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlGroups As quameVik.Components.tbPanel
    Friend WithEvents pnlNoSearchContacts As System.Windows.Forms.Panel
    Friend WithEvents picNoSearch As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoSearch As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilter As AirContactContextMenuStrip
    Friend WithEvents pnlScrollPanel As quameVik.Components.tbPanel
    Friend WithEvents pnlTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlResize As System.Windows.Forms.Panel
    Friend WithEvents panelStore As quameVik.Components.tbPanel
    Friend WithEvents tbDataGridContacts As quameVik.Components.tbDataGridViewEx

End Class
