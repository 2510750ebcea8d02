<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCallRecords
	Inherits frmAirBase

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
		Me.pnlMain = New System.Windows.Forms.TableLayoutPanel()
		Me.pnlDevice = New System.Windows.Forms.Panel()
		Me.pnlDatagridview = New System.Windows.Forms.Panel()
		Me.pnlCallInfo = New System.Windows.Forms.Panel()
		Me.pnlSplit = New System.Windows.Forms.Panel()
		Me.pnlShowAllDevice = New quameVik.Components.tbPanel()
		Me.pnlImageLbl = New System.Windows.Forms.Panel()
		Me.lblNoMessage = New System.Windows.Forms.Label()
		Me.picNoMessage = New System.Windows.Forms.PictureBox()
		Me.pnlLoadingFail = New System.Windows.Forms.Panel()
		Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
		Me.btnRetry = New quameVik.Components.tbButton()
		Me.pnlDeviceUpdate = New System.Windows.Forms.Panel()
		Me.pnlHasRowLoading = New System.Windows.Forms.Panel()
		Me.lblHasRowLoading = New System.Windows.Forms.Label()
		Me.pnlNoCallLog = New System.Windows.Forms.Panel()
		Me.lblLoadingFailure = New tbMultilineLable()
		Me.lblNoRow = New tbMultilineLable()
		Me.picNoRow = New System.Windows.Forms.PictureBox()
		Me.btnNoRowRetry = New quameVik.Components.tbButton()
		Me.picLoading = New quameVik.Components.tbPictureBox()
		Me.picHasRowLoading = New quameVik.Components.tbPictureBox()
		Me.UcGuidanceBindingDevice1 = New ucGuidanceBindingDevice()
		Me.tlpTitle = New System.Windows.Forms.TableLayoutPanel()
		Me.pnlPushTitle = New quameVik.Components.tbPanel()
		Me.pnlTool = New quameVik.Components.tbPanel()
		Me.pnlNoPermission = New System.Windows.Forms.Panel()
		Me.lblNoPermission = New tbMultilineLable()
		Me.btnNoPermissionRetry = New quameVik.Components.tbButton()
		Me.picNoPermission = New System.Windows.Forms.PictureBox()
		Me.pnlMain.SuspendLayout()
		Me.pnlImageLbl.SuspendLayout()
		CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlLoadingFail.SuspendLayout()
		CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.pnlDeviceUpdate.SuspendLayout()
		Me.pnlHasRowLoading.SuspendLayout()
		Me.pnlNoCallLog.SuspendLayout()
		CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tlpTitle.SuspendLayout()
		Me.pnlNoPermission.SuspendLayout()
		CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'pnlMain
		'
		Me.pnlMain.ColumnCount = 3
		Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 1.0!))
		Me.pnlMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
		Me.pnlMain.Controls.Add(Me.pnlDevice, 0, 0)
		Me.pnlMain.Controls.Add(Me.pnlDatagridview, 0, 1)
		Me.pnlMain.Controls.Add(Me.pnlCallInfo, 2, 0)
		Me.pnlMain.Controls.Add(Me.pnlSplit, 1, 0)
		Me.pnlMain.Controls.Add(Me.pnlShowAllDevice, 0, 3)
		Me.pnlMain.Controls.Add(Me.tlpTitle, 0, 2)
		Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlMain.Location = New System.Drawing.Point(0, 0)
		Me.pnlMain.Name = "pnlMain"
		Me.pnlMain.RowCount = 4
		Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
		Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
		Me.pnlMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.pnlMain.Size = New System.Drawing.Size(852, 578)
		Me.pnlMain.TabIndex = 0
		'
		'pnlDevice
		'
		Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlDevice.Location = New System.Drawing.Point(3, 3)
		Me.pnlDevice.Name = "pnlDevice"
		Me.pnlDevice.Size = New System.Drawing.Size(604, 44)
		Me.pnlDevice.TabIndex = 0
		'
		'pnlDatagridview
		'
		Me.pnlMain.SetColumnSpan(Me.pnlDatagridview, 3)
		Me.pnlDatagridview.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlDatagridview.Location = New System.Drawing.Point(3, 124)
		Me.pnlDatagridview.Name = "pnlDatagridview"
		Me.pnlDatagridview.Size = New System.Drawing.Size(846, 451)
		Me.pnlDatagridview.TabIndex = 1
		'
		'pnlCallInfo
		'
		Me.pnlCallInfo.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlCallInfo.Location = New System.Drawing.Point(613, 3)
		Me.pnlCallInfo.Name = "pnlCallInfo"
		Me.pnlCallInfo.Size = New System.Drawing.Size(236, 452)
		Me.pnlCallInfo.TabIndex = 2
		'
		'pnlSplit
		'
		Me.pnlSplit.BackColor = System.Drawing.Color.Transparent
		Me.pnlSplit.Cursor = System.Windows.Forms.Cursors.Hand
		Me.pnlSplit.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlSplit.Location = New System.Drawing.Point(610, 0)
		Me.pnlSplit.Margin = New System.Windows.Forms.Padding(0)
		Me.pnlSplit.Name = "pnlSplit"
		Me.pnlMain.SetRowSpan(Me.pnlSplit, 2)
		Me.pnlSplit.Size = New System.Drawing.Size(1, 578)
		Me.pnlSplit.TabIndex = 3
		'
		'pnlShowAllDevice
		'
		Me.pnlShowAllDevice.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlShowAllDevice.Location = New System.Drawing.Point(2, 550)
		Me.pnlShowAllDevice.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
		Me.pnlShowAllDevice.Name = "pnlShowAllDevice"
		Me.pnlShowAllDevice.Size = New System.Drawing.Size(602, 25)
		Me.pnlShowAllDevice.TabIndex = 7
		'
		'pnlImageLbl
		'
		Me.pnlImageLbl.Controls.Add(Me.lblNoMessage)
		Me.pnlImageLbl.Controls.Add(Me.picNoMessage)
		Me.pnlImageLbl.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlImageLbl.Location = New System.Drawing.Point(135, 11)
		Me.pnlImageLbl.Margin = New System.Windows.Forms.Padding(3, 11, 3, 0)
		Me.pnlImageLbl.Name = "pnlImageLbl"
		Me.pnlImageLbl.Size = New System.Drawing.Size(158, 316)
		Me.pnlImageLbl.TabIndex = 1
		'
		'lblNoMessage
		'
		Me.lblNoMessage.Dock = System.Windows.Forms.DockStyle.Top
		Me.lblNoMessage.Location = New System.Drawing.Point(0, 0)
		Me.lblNoMessage.Name = "lblNoMessage"
		Me.lblNoMessage.Size = New System.Drawing.Size(158, 46)
		Me.lblNoMessage.TabIndex = 1
		Me.lblNoMessage.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'picNoMessage
		'
		Me.picNoMessage.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picNoMessage.ErrorImage = Global.AirClient.My.Resources.Resources.nomessages_img
		Me.picNoMessage.Image = Global.AirClient.My.Resources.Resources.nomessages_img
		Me.picNoMessage.Location = New System.Drawing.Point(0, 57)
		Me.picNoMessage.Name = "picNoMessage"
		Me.picNoMessage.Size = New System.Drawing.Size(158, 259)
		Me.picNoMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picNoMessage.TabIndex = 0
		Me.picNoMessage.TabStop = False
		'
		'pnlLoadingFail
		'
		Me.pnlLoadingFail.Controls.Add(Me.picLoadingFailure)
		Me.pnlLoadingFail.Controls.Add(Me.btnRetry)
		Me.pnlLoadingFail.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlLoadingFail.Location = New System.Drawing.Point(135, 11)
		Me.pnlLoadingFail.Margin = New System.Windows.Forms.Padding(3, 11, 3, 0)
		Me.pnlLoadingFail.Name = "pnlLoadingFail"
		Me.pnlLoadingFail.Size = New System.Drawing.Size(158, 316)
		Me.pnlLoadingFail.TabIndex = 4
		'
		'picLoadingFailure
		'
		Me.picLoadingFailure.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picLoadingFailure.ErrorImage = Global.AirClient.My.Resources.Resources.loadingfailure_img
		Me.picLoadingFailure.Image = Global.AirClient.My.Resources.Resources.loadingfailure_img
		Me.picLoadingFailure.Location = New System.Drawing.Point(0, 57)
		Me.picLoadingFailure.Name = "picLoadingFailure"
		Me.picLoadingFailure.Size = New System.Drawing.Size(158, 239)
		Me.picLoadingFailure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picLoadingFailure.TabIndex = 0
		Me.picLoadingFailure.TabStop = False
		'
		'btnRetry
		'
		Me.btnRetry.BackColor = System.Drawing.Color.Transparent
		Me.btnRetry.BackColorFocus = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnRetry.BackColorMouseDown = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnRetry.BackColorMouseOn = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(178, Byte), Integer))
		Me.btnRetry.BackColorSelected = System.Drawing.Color.Transparent
		Me.btnRetry.BackColorUnfocused = System.Drawing.Color.Transparent
		Me.btnRetry.BindingImage = Nothing
		Me.btnRetry.BindingText = Nothing
		Me.btnRetry.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnRetry.BorderWidth = 1
		Me.btnRetry.DoneImage = Nothing
		Me.btnRetry.ErrorImage = Nothing
		Me.btnRetry.FailedImage = Nothing
		Me.btnRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.btnRetry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnRetry.ForeColorFocus = System.Drawing.Color.White
		Me.btnRetry.ForeColorMouseDown = System.Drawing.Color.White
		Me.btnRetry.ForeColorMouseOn = System.Drawing.Color.White
		Me.btnRetry.ForeColorSelected = System.Drawing.Color.Transparent
		Me.btnRetry.ForeColorUnfocused = System.Drawing.Color.Transparent
		Me.btnRetry.Location = New System.Drawing.Point(43, 27)
		Me.btnRetry.Name = "btnRetry"
		Me.btnRetry.NormalImage = Nothing
		Me.btnRetry.Radius = 2
		Me.btnRetry.Size = New System.Drawing.Size(74, 27)
		Me.btnRetry.SucceedImage = Nothing
		Me.btnRetry.TabIndex = 1
		Me.btnRetry.Text = My.Resources.Resources.LoadingFailCnt
		Me.btnRetry.TextOffSet = 0
		'
		'pnlDeviceUpdate
		'
		Me.pnlDeviceUpdate.Controls.Add(Me.pnlHasRowLoading)
		Me.pnlDeviceUpdate.Controls.Add(Me.pnlNoCallLog)
		Me.pnlDeviceUpdate.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlDeviceUpdate.Location = New System.Drawing.Point(3, 51)
		Me.pnlDeviceUpdate.Name = "pnlDeviceUpdate"
		Me.pnlDeviceUpdate.Size = New System.Drawing.Size(604, 70)
		Me.pnlDeviceUpdate.TabIndex = 0
		'
		'pnlHasRowLoading
		'
		Me.pnlHasRowLoading.Controls.Add(Me.lblHasRowLoading)
		Me.pnlHasRowLoading.Controls.Add(Me.picHasRowLoading)
		Me.pnlHasRowLoading.Dock = System.Windows.Forms.DockStyle.Left
		Me.pnlHasRowLoading.Location = New System.Drawing.Point(0, 0)
		Me.pnlHasRowLoading.Name = "pnlHasRowLoading"
		Me.pnlHasRowLoading.Size = New System.Drawing.Size(172, 70)
		Me.pnlHasRowLoading.TabIndex = 2
		'
		'lblHasRowLoading
		'
		Me.lblHasRowLoading.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblHasRowLoading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
		Me.lblHasRowLoading.Location = New System.Drawing.Point(0, 36)
		Me.lblHasRowLoading.Name = "lblHasRowLoading"
		Me.lblHasRowLoading.Size = New System.Drawing.Size(170, 23)
		Me.lblHasRowLoading.TabIndex = 1
		Me.lblHasRowLoading.Text = My.Resources.Resources.LoadingCnt
		Me.lblHasRowLoading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'pnlNoCallLog
		'
		Me.pnlNoCallLog.Controls.Add(Me.lblLoadingFailure)
		Me.pnlNoCallLog.Controls.Add(Me.lblNoRow)
		Me.pnlNoCallLog.Controls.Add(Me.picNoRow)
		Me.pnlNoCallLog.Controls.Add(Me.btnNoRowRetry)
		Me.pnlNoCallLog.Controls.Add(Me.picLoading)
		Me.pnlNoCallLog.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlNoCallLog.Location = New System.Drawing.Point(0, 0)
		Me.pnlNoCallLog.Name = "pnlNoCallLog"
		Me.pnlNoCallLog.Size = New System.Drawing.Size(604, 70)
		Me.pnlNoCallLog.TabIndex = 0
		'
		'lblLoadingFailure
		'
		Me.lblLoadingFailure.BackColor = System.Drawing.Color.Transparent
		Me.lblLoadingFailure.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblLoadingFailure.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
		Me.lblLoadingFailure.Location = New System.Drawing.Point(157, 38)
		Me.lblLoadingFailure.Name = "lblLoadingFailure"
		Me.lblLoadingFailure.Size = New System.Drawing.Size(110, 24)
		Me.lblLoadingFailure.TabIndex = 4
		Me.lblLoadingFailure.Text = "Loading failed."
		Me.lblLoadingFailure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblNoRow
		'
		Me.lblNoRow.BackColor = System.Drawing.Color.Transparent
		Me.lblNoRow.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblNoRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
		Me.lblNoRow.Location = New System.Drawing.Point(32, 5)
		Me.lblNoRow.Name = "lblNoRow"
		Me.lblNoRow.Size = New System.Drawing.Size(349, 36)
		Me.lblNoRow.TabIndex = 1
		Me.lblNoRow.Text = "You can add contacts to the Contact List."
		Me.lblNoRow.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'picNoRow
		'
		Me.picNoRow.Dock = System.Windows.Forms.DockStyle.Left
		Me.picNoRow.Image = Global.AirClient.My.Resources.Resources.Spiders_bckg
		Me.picNoRow.Location = New System.Drawing.Point(0, 0)
		Me.picNoRow.Name = "picNoRow"
		Me.picNoRow.Size = New System.Drawing.Size(174, 70)
		Me.picNoRow.TabIndex = 0
		Me.picNoRow.TabStop = False
		'
		'btnNoRowRetry
		'
		Me.btnNoRowRetry.BackColor = System.Drawing.Color.Transparent
		Me.btnNoRowRetry.BackColorFocus = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoRowRetry.BackColorMouseDown = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoRowRetry.BackColorMouseOn = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(178, Byte), Integer))
		Me.btnNoRowRetry.BackColorSelected = System.Drawing.Color.Transparent
		Me.btnNoRowRetry.BackColorUnfocused = System.Drawing.Color.Transparent
		Me.btnNoRowRetry.BindingImage = Nothing
		Me.btnNoRowRetry.BindingText = Nothing
		Me.btnNoRowRetry.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoRowRetry.BorderWidth = 1
		Me.btnNoRowRetry.DoneImage = Nothing
		Me.btnNoRowRetry.ErrorImage = Nothing
		Me.btnNoRowRetry.FailedImage = Nothing
		Me.btnNoRowRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.btnNoRowRetry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoRowRetry.ForeColorFocus = System.Drawing.Color.White
		Me.btnNoRowRetry.ForeColorMouseDown = System.Drawing.Color.White
		Me.btnNoRowRetry.ForeColorMouseOn = System.Drawing.Color.White
		Me.btnNoRowRetry.ForeColorSelected = System.Drawing.Color.Transparent
		Me.btnNoRowRetry.ForeColorUnfocused = System.Drawing.Color.Transparent
		Me.btnNoRowRetry.Image = Nothing
		Me.btnNoRowRetry.Location = New System.Drawing.Point(184, 21)
		Me.btnNoRowRetry.Name = "btnNoRowRetry"
		Me.btnNoRowRetry.NormalImage = Nothing
		Me.btnNoRowRetry.Radius = 2
		Me.btnNoRowRetry.Size = New System.Drawing.Size(74, 27)
		Me.btnNoRowRetry.SucceedImage = Nothing
		Me.btnNoRowRetry.TabIndex = 5
		Me.btnNoRowRetry.Text = My.Resources.Resources.LoadingFailCnt
		Me.btnNoRowRetry.TextOffSet = 0
		'
		'picLoading
		'
		Me.picLoading.BackColor = System.Drawing.Color.Transparent
		Me.picLoading.Image = Global.AirClient.My.Resources.Resources.Carousel_img
		Me.picLoading.Location = New System.Drawing.Point(179, 29)
		Me.picLoading.Name = "picLoading"
		Me.picLoading.Size = New System.Drawing.Size(22, 19)
		Me.picLoading.TabIndex = 3
		Me.picLoading.TabStop = False
		Me.picLoading.Visible = False
		'
		'picHasRowLoading
		'
		Me.picHasRowLoading.BackColor = System.Drawing.Color.Transparent
		Me.picHasRowLoading.Image = Global.AirClient.My.Resources.Resources.Carousel_img
		Me.picHasRowLoading.Location = New System.Drawing.Point(75, 3)
		Me.picHasRowLoading.Name = "picHasRowLoading"
		Me.picHasRowLoading.Size = New System.Drawing.Size(22, 19)
		Me.picHasRowLoading.TabIndex = 0
		Me.picHasRowLoading.TabStop = False
		'
		'UcGuidanceBindingDevice1
		'
		Me.UcGuidanceBindingDevice1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.UcGuidanceBindingDevice1.Location = New System.Drawing.Point(0, 0)
		Me.UcGuidanceBindingDevice1.Name = "UcGuidanceBindingDevice1"
		Me.UcGuidanceBindingDevice1.Size = New System.Drawing.Size(604, 45)
		Me.UcGuidanceBindingDevice1.TabIndex = 0
		'
		'tlpTitle
		'
		Me.pnlMain.SetColumnSpan(Me.tlpTitle, 2)
		Me.tlpTitle.ColumnCount = 1
		Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.tlpTitle.Controls.Add(Me.pnlPushTitle, 0, 1)
		Me.tlpTitle.Controls.Add(Me.pnlTool, 0, 0)
		Me.tlpTitle.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tlpTitle.Location = New System.Drawing.Point(1, 95)
		Me.tlpTitle.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
		Me.tlpTitle.Name = "tlpTitle"
		Me.tlpTitle.RowCount = 2
		Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 26.0!))
		Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 0.0!))
		Me.tlpTitle.Size = New System.Drawing.Size(604, 26)
		Me.tlpTitle.TabIndex = 5
		'
		'pnlPushTitle
		'
		Me.pnlPushTitle.BackColor = System.Drawing.Color.Transparent
		Me.pnlPushTitle.BackgroundImage = Global.AirClient.My.Resources.Resources.bkg_push
		Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlPushTitle.Location = New System.Drawing.Point(1, 28)
		Me.pnlPushTitle.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
		Me.pnlPushTitle.Name = "pnlPushTitle"
		Me.pnlPushTitle.Size = New System.Drawing.Size(602, 0)
		Me.pnlPushTitle.TabIndex = 5
		Me.pnlPushTitle.Visible = False
		'
		'pnlTool
		'
		Me.pnlTool.BackColor = System.Drawing.Color.Transparent
		Me.pnlTool.Dock = System.Windows.Forms.DockStyle.Fill
		Me.pnlTool.Location = New System.Drawing.Point(1, 2)
		Me.pnlTool.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
		Me.pnlTool.Name = "pnlTool"
		Me.pnlTool.Size = New System.Drawing.Size(602, 24)
		Me.pnlTool.TabIndex = 5
		'
		'pnlNoPermission
		'
		Me.pnlNoPermission.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.pnlNoPermission.Controls.Add(Me.lblNoPermission)
		Me.pnlNoPermission.Controls.Add(Me.btnNoPermissionRetry)
		Me.pnlNoPermission.Controls.Add(Me.picNoPermission)
		Me.pnlNoPermission.Location = New System.Drawing.Point(3, 45)
		Me.pnlNoPermission.Name = "pnlNoPermission"
		Me.pnlNoPermission.Size = New System.Drawing.Size(604, 584)
		Me.pnlNoPermission.TabIndex = 12
		Me.pnlNoPermission.Visible = False
		'
		'lblNoPermission
		'
		Me.lblNoPermission.BackColor = System.Drawing.Color.Transparent
		Me.lblNoPermission.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.lblNoPermission.ForeColor = System.Drawing.Color.FromArgb(CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer), CType(CType(119, Byte), Integer))
		Me.lblNoPermission.Location = New System.Drawing.Point(1, 38)
		Me.lblNoPermission.Name = "lblNoPermission"
		Me.lblNoPermission.Size = New System.Drawing.Size(604, 24)
		Me.lblNoPermission.TabIndex = 4
		Me.lblNoPermission.Text = "Loading failed."
		Me.lblNoPermission.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'btnNoPermissionRetry
		'
		Me.btnNoPermissionRetry.Anchor = System.Windows.Forms.AnchorStyles.Top
		Me.btnNoPermissionRetry.BackColor = System.Drawing.Color.Transparent
		Me.btnNoPermissionRetry.BackColorFocus = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoPermissionRetry.BackColorMouseDown = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoPermissionRetry.BackColorMouseOn = System.Drawing.Color.FromArgb(CType(CType(49, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(178, Byte), Integer))
		Me.btnNoPermissionRetry.BackColorSelected = System.Drawing.Color.Transparent
		Me.btnNoPermissionRetry.BackColorUnfocused = System.Drawing.Color.Transparent
		Me.btnNoPermissionRetry.BindingImage = Nothing
		Me.btnNoPermissionRetry.BindingText = Nothing
		Me.btnNoPermissionRetry.BorderColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoPermissionRetry.BorderWidth = 1
		Me.btnNoPermissionRetry.DoneImage = Nothing
		Me.btnNoPermissionRetry.ErrorImage = Nothing
		Me.btnNoPermissionRetry.FailedImage = Nothing
		Me.btnNoPermissionRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
		Me.btnNoPermissionRetry.ForeColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(156, Byte), Integer))
		Me.btnNoPermissionRetry.ForeColorFocus = System.Drawing.Color.White
		Me.btnNoPermissionRetry.ForeColorMouseDown = System.Drawing.Color.White
		Me.btnNoPermissionRetry.ForeColorMouseOn = System.Drawing.Color.White
		Me.btnNoPermissionRetry.ForeColorSelected = System.Drawing.Color.Transparent
		Me.btnNoPermissionRetry.ForeColorUnfocused = System.Drawing.Color.Transparent
		Me.btnNoPermissionRetry.Image = Nothing
		Me.btnNoPermissionRetry.Location = New System.Drawing.Point(265, 61)
		Me.btnNoPermissionRetry.Name = "btnNoPermissionRetry"
		Me.btnNoPermissionRetry.NormalImage = Nothing
		Me.btnNoPermissionRetry.Radius = 2
		Me.btnNoPermissionRetry.Size = New System.Drawing.Size(74, 27)
		Me.btnNoPermissionRetry.SucceedImage = Nothing
		Me.btnNoPermissionRetry.TabIndex = 6
		Me.btnNoPermissionRetry.Text = My.Resources.Resources.LoadingFailCnt
		Me.btnNoPermissionRetry.TextOffSet = 0
		'
		'picNoPermission
		'
		Me.picNoPermission.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.picNoPermission.ErrorImage = Global.AirClient.My.Resources.Resources.loadingfailure_img
		Me.picNoPermission.Image = Global.AirClient.My.Resources.Resources.loadingfailure_img
		Me.picNoPermission.Location = New System.Drawing.Point(0, 95)
		Me.picNoPermission.Name = "picNoPermission"
		Me.picNoPermission.Size = New System.Drawing.Size(604, 489)
		Me.picNoPermission.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.picNoPermission.TabIndex = 0
		Me.picNoPermission.TabStop = False
		'
		'frmCallRecords
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(852, 578)
		Me.Controls.Add(Me.pnlNoPermission)
		Me.Controls.Add(Me.pnlMain)
		Me.Location = New System.Drawing.Point(0, 0)
		Me.Margin = New System.Windows.Forms.Padding(1, 2, 1, 2)
		Me.MinimumSize = New System.Drawing.Size(507, 385)
		Me.Name = "frmCallRecords"
		Me.Text = "Call Records"
		Me.Controls.SetChildIndex(Me.pnlMain, 0)
		Me.Controls.SetChildIndex(Me.pnlNoPermission, 0)
		Me.pnlMain.ResumeLayout(False)
		Me.pnlImageLbl.ResumeLayout(False)
		CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlLoadingFail.ResumeLayout(False)
		CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).EndInit()
		Me.pnlDeviceUpdate.ResumeLayout(False)
		Me.pnlHasRowLoading.ResumeLayout(False)
		Me.pnlNoCallLog.ResumeLayout(False)
		CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tlpTitle.ResumeLayout(False)
		Me.pnlNoPermission.ResumeLayout(False)
		CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents pnlMain As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents pnlDevice As System.Windows.Forms.Panel
	Friend WithEvents pnlDatagridview As System.Windows.Forms.Panel
	Friend WithEvents pnlCallInfo As System.Windows.Forms.Panel
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel

    Friend WithEvents pnlShowAllDevice As quameVik.Components.tbPanel
    Friend WithEvents pnlImageLbl As System.Windows.Forms.Panel
    Friend WithEvents lblNoMessage As System.Windows.Forms.Label
    Friend WithEvents picNoMessage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLoadingFail As System.Windows.Forms.Panel
    Friend WithEvents picLoadingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents btnRetry As quameVik.Components.tbButton
    Friend WithEvents pnlDeviceUpdate As System.Windows.Forms.Panel
    Friend WithEvents pnlHasRowLoading As System.Windows.Forms.Panel
    Friend WithEvents lblHasRowLoading As System.Windows.Forms.Label
    Friend WithEvents pnlNoCallLog As System.Windows.Forms.Panel
    Friend WithEvents lblLoadingFailure As tbMultilineLable
    Friend WithEvents lblNoRow As tbMultilineLable
    Friend WithEvents picNoRow As System.Windows.Forms.PictureBox
    Friend WithEvents btnNoRowRetry As quameVik.Components.tbButton
    Friend WithEvents picLoading As quameVik.Components.tbPictureBox
    Friend WithEvents picHasRowLoading As quameVik.Components.tbPictureBox
    Friend WithEvents UcGuidanceBindingDevice1 As ucGuidanceBindingDevice
    Friend WithEvents tlpTitle As TableLayoutPanel
    Friend WithEvents pnlPushTitle As quameVik.Components.tbPanel
    Friend WithEvents pnlTool As quameVik.Components.tbPanel
	Friend WithEvents pnlNoPermission As System.Windows.Forms.Panel
	Friend WithEvents lblNoPermission As tbMultilineLable
    Friend WithEvents btnNoPermissionRetry As quameVik.Components.tbButton
	Friend WithEvents picNoPermission As System.Windows.Forms.PictureBox
End Class
