Imports quameVik

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContacts
    Inherits frmAirBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlContainer = New quameVik.Components.tbPanel()
        Me.pnlGroups = New quameVik.Components.tbPanel()
        Me.pnlShowAllDevice = New quameVik.Components.tbPanel()
        Me.pnlFileEmpty = New quameVik.Components.tbPanel()
        Me.lblNoMessage = New System.Windows.Forms.Label()
        Me.picNoMessage = New System.Windows.Forms.PictureBox()
        Me.pnlLoadingFail = New System.Windows.Forms.Panel()
        Me.btnRetry = New quameVik.Components.tbButton()
        Me.picLoadingFailure = New System.Windows.Forms.PictureBox()
        Me.pnlNoCallLog = New System.Windows.Forms.Panel()
        Me.lblNoRowsdfsdfs = New System.Windows.Forms.Label()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.pnlDevice = New System.Windows.Forms.Panel()
        Me.pnlDeviceUpdate = New System.Windows.Forms.Panel()
        Me.pnlNoPermission = New System.Windows.Forms.Panel()
        Me.lblNoPermission = New tbMultilineLable()
        Me.btnNoPermissionRetry = New quameVik.Components.tbButton()
        Me.picNoPermission = New System.Windows.Forms.PictureBox()
        Me.pnlSearch = New System.Windows.Forms.Panel()
        Me.txtSearchContacts = New quameVik.Components.tbSearch()
        Me.btnFilter = New quameVik.Components.tbButton()
        Me.lblLoadingFailure = New tbMultilineLable()
        Me.pnlNoContacts = New System.Windows.Forms.Panel()
        Me.lblNoRow = New tbMultilineLable()
        Me.btnNoRowRetry = New quameVik.Components.tbButton()
        Me.picNoRow = New System.Windows.Forms.PictureBox()
        Me.mnuFilter = New AirContactContextMenuStrip()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.picLoading = New quameVik.Components.tbPictureBox()
        Me.tlpTitle = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlPushTitle = New quameVik.Components.tbPanel()
        Me.pnlNoSearchContacts = New System.Windows.Forms.Panel()
        Me.picNoSearch = New System.Windows.Forms.PictureBox()
        Me.lblNoSearch = New System.Windows.Forms.Label()
        Me.UcGuidanceBindingDevice1 = New ucGuidanceBindingDevice()
        Me.tlpMain.SuspendLayout()
        Me.pnlContainer.SuspendLayout()
        Me.pnlShowAllDevice.SuspendLayout()
        Me.pnlFileEmpty.SuspendLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoadingFail.SuspendLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNoCallLog.SuspendLayout()
        Me.pnlSplit.SuspendLayout()
        Me.pnlNoPermission.SuspendLayout()
        CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSearch.SuspendLayout()
        Me.pnlNoContacts.SuspendLayout()
        CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuFilter.SuspendLayout()
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpTitle.SuspendLayout()
        Me.pnlPushTitle.SuspendLayout()
        Me.pnlNoSearchContacts.SuspendLayout()
        CType(Me.picNoSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 1
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Controls.Add(Me.pnlContainer, 0, 3)
        Me.tlpMain.Controls.Add(Me.tlpTitle, 0, 1)
        Me.tlpMain.Controls.Add(Me.UcGuidanceBindingDevice1, 0, 2)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 4
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 23.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpMain.Size = New System.Drawing.Size(1200, 735)
        Me.tlpMain.TabIndex = 0
        '
        'pnlContainer
        '
        Me.pnlContainer.BackColor = System.Drawing.Color.Transparent
        Me.pnlContainer.Controls.Add(Me.pnlGroups)
        Me.pnlContainer.Controls.Add(Me.pnlShowAllDevice)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(3, 79)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(1194, 653)
        Me.pnlContainer.TabIndex = 8
        '
        'pnlGroups
        '
        Me.pnlGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGroups.Location = New System.Drawing.Point(0, 0)
        Me.pnlGroups.Name = "pnlGroups"
        Me.pnlGroups.Size = New System.Drawing.Size(869, 653)
        Me.pnlGroups.TabIndex = 0
        '
        'pnlShowAllDevice
        '
        Me.pnlShowAllDevice.BackColor = System.Drawing.Color.Transparent
        Me.pnlShowAllDevice.Controls.Add(Me.pnlFileEmpty)
        Me.pnlShowAllDevice.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShowAllDevice.Location = New System.Drawing.Point(0, 0)
        Me.pnlShowAllDevice.Name = "pnlShowAllDevice"
        Me.pnlShowAllDevice.Size = New System.Drawing.Size(1194, 653)
        Me.pnlShowAllDevice.TabIndex = 7
        '
        'pnlFileEmpty
        '
        Me.pnlFileEmpty.BackColor = System.Drawing.Color.Transparent
        Me.pnlFileEmpty.Controls.Add(Me.lblNoMessage)
        Me.pnlFileEmpty.Controls.Add(Me.picNoMessage)
        Me.pnlFileEmpty.Controls.Add(Me.pnlLoadingFail)
        Me.pnlFileEmpty.Controls.Add(Me.pnlNoCallLog)
        Me.pnlFileEmpty.Controls.Add(Me.pnlSplit)
        Me.pnlFileEmpty.Controls.Add(Me.pnlNoPermission)
        Me.pnlFileEmpty.Controls.Add(Me.pnlSearch)
        Me.pnlFileEmpty.Controls.Add(Me.pnlNoContacts)
        Me.pnlFileEmpty.Controls.Add(Me.picLoading)
        Me.pnlFileEmpty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFileEmpty.Location = New System.Drawing.Point(0, 0)
        Me.pnlFileEmpty.Name = "pnlFileEmpty"
        Me.pnlFileEmpty.Size = New System.Drawing.Size(1194, 653)
        Me.pnlFileEmpty.TabIndex = 4
        '
        'lblNoMessage
        '
        Me.lblNoMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNoMessage.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.lblNoMessage.Location = New System.Drawing.Point(281, 570)
        Me.lblNoMessage.Margin = New System.Windows.Forms.Padding(0)
        Me.lblNoMessage.Name = "lblNoMessage"
        Me.lblNoMessage.Size = New System.Drawing.Size(894, 83)
        Me.lblNoMessage.TabIndex = 2
        Me.lblNoMessage.Text = "Connect your device to see contacts here."
        Me.lblNoMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picNoMessage
        '
        Me.picNoMessage.Dock = System.Windows.Forms.DockStyle.Left
        Me.picNoMessage.Image = Global.AirClient.My.Resources.Resources.instant_empty
        Me.picNoMessage.Location = New System.Drawing.Point(0, 570)
        Me.picNoMessage.Margin = New System.Windows.Forms.Padding(0)
        Me.picNoMessage.Name = "picNoMessage"
        Me.picNoMessage.Size = New System.Drawing.Size(281, 83)
        Me.picNoMessage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoMessage.TabIndex = 1
        Me.picNoMessage.TabStop = False
        '
        'pnlLoadingFail
        '
        Me.pnlLoadingFail.Controls.Add(Me.btnRetry)
        Me.pnlLoadingFail.Controls.Add(Me.picLoadingFailure)
        Me.pnlLoadingFail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLoadingFail.Location = New System.Drawing.Point(0, 45)
        Me.pnlLoadingFail.Name = "pnlLoadingFail"
        Me.pnlLoadingFail.Size = New System.Drawing.Size(1194, 608)
        Me.pnlLoadingFail.TabIndex = 11
        Me.pnlLoadingFail.Visible = False
        '
        'btnRetry
        '
        Me.btnRetry.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnRetry.BackColor = System.Drawing.Color.Black
        Me.btnRetry.BackgroundImageFocusedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnRetry.BackgroundImageGeneralType = Global.AirClient.My.Resources.Resources.Main_Green_Normal
        Me.btnRetry.BackgroundImageHighlightedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnRetry.BackgroundImageSelectedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnRetry.ForeColor = System.Drawing.Color.White
        Me.btnRetry.Location = New System.Drawing.Point(586, 587)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Radius = 2
        Me.btnRetry.Size = New System.Drawing.Size(120, 32)
        Me.btnRetry.TabIndex = 7
        Me.btnRetry.Text = "Retry"
        Me.btnRetry.UseVisualStyleBackColor = True
        '
        'picLoadingFailure
        '
        Me.picLoadingFailure.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picLoadingFailure.Image = Global.AirClient.My.Resources.Resources.GIF_CompressionFailed
        Me.picLoadingFailure.Location = New System.Drawing.Point(546, 196)
        Me.picLoadingFailure.Name = "picLoadingFailure"
        Me.picLoadingFailure.Size = New System.Drawing.Size(200, 160)
        Me.picLoadingFailure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoadingFailure.TabIndex = 6
        Me.picLoadingFailure.TabStop = False
        '
        'pnlNoCallLog
        '
        Me.pnlNoCallLog.Controls.Add(Me.lblNoRowsdfsdfs)
        Me.pnlNoCallLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoCallLog.Location = New System.Drawing.Point(0, 45)
        Me.pnlNoCallLog.Name = "pnlNoCallLog"
        Me.pnlNoCallLog.Size = New System.Drawing.Size(1194, 608)
        Me.pnlNoCallLog.TabIndex = 10
        Me.pnlNoCallLog.Visible = False
        '
        'lblNoRowsdfsdfs
        '
        Me.lblNoRowsdfsdfs.AutoSize = True
        Me.lblNoRowsdfsdfs.BackColor = System.Drawing.Color.Transparent
        Me.lblNoRowsdfsdfs.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoRowsdfsdfs.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblNoRowsdfsdfs.Location = New System.Drawing.Point(520, 250)
        Me.lblNoRowsdfsdfs.Name = "lblNoRowsdfsdfs"
        Me.lblNoRowsdfsdfs.Size = New System.Drawing.Size(155, 36)
        Me.lblNoRowsdfsdfs.TabIndex = 10
        Me.lblNoRowsdfsdfs.Text = "No Logs Yet"
        '
        'pnlSplit
        '
        Me.pnlSplit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pnlSplit.Controls.Add(Me.pnlDevice)
        Me.pnlSplit.Controls.Add(Me.pnlDeviceUpdate)
        Me.pnlSplit.Location = New System.Drawing.Point(270, 300)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(1, 49)
        Me.pnlSplit.TabIndex = 13
        '
        'pnlDevice
        '
        Me.pnlDevice.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDevice.Location = New System.Drawing.Point(0, 0)
        Me.pnlDevice.Name = "pnlDevice"
        Me.pnlDevice.Size = New System.Drawing.Size(1, 45)
        Me.pnlDevice.TabIndex = 12
        Me.pnlDevice.Visible = False
        '
        'pnlDeviceUpdate
        '
        Me.pnlDeviceUpdate.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDeviceUpdate.Location = New System.Drawing.Point(0, 56)
        Me.pnlDeviceUpdate.Name = "pnlDeviceUpdate"
        Me.pnlDeviceUpdate.Size = New System.Drawing.Size(1, 37)
        Me.pnlDeviceUpdate.TabIndex = 13
        '
        'pnlNoPermission
        '
        Me.pnlNoPermission.Controls.Add(Me.lblNoPermission)
        Me.pnlNoPermission.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoPermission.Location = New System.Drawing.Point(0, 45)
        Me.pnlNoPermission.Name = "pnlNoPermission"
        Me.pnlNoPermission.Size = New System.Drawing.Size(1194, 608)
        Me.pnlNoPermission.TabIndex = 12
        Me.pnlNoPermission.Visible = False
        '
        'lblNoPermission
        '
        Me.lblNoPermission.BackColor = System.Drawing.Color.Transparent
        Me.lblNoPermission.Controls.Add(Me.btnNoPermissionRetry)
        Me.lblNoPermission.Controls.Add(Me.picNoPermission)
        Me.lblNoPermission.Font = New System.Drawing.Font("Microsoft YaHei UI", 12.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoPermission.ForeColor = System.Drawing.Color.DimGray
        Me.lblNoPermission.Location = New System.Drawing.Point(397, 0)
        Me.lblNoPermission.Name = "lblNoPermission"
        Me.lblNoPermission.Size = New System.Drawing.Size(400, 452)
        Me.lblNoPermission.TabIndex = 1
        '
        'btnNoPermissionRetry
        '
        Me.btnNoPermissionRetry.BackgroundImageFocusedType = Global.AirClient.My.Resources.Resources.Main_Blue_Press
        Me.btnNoPermissionRetry.BackgroundImageGeneralType = Global.AirClient.My.Resources.Resources.Main_Blue_Normal
        Me.btnNoPermissionRetry.BackgroundImageHighlightedType = Global.AirClient.My.Resources.Resources.Main_Blue_Press
        Me.btnNoPermissionRetry.BackgroundImageSelectedType = Global.AirClient.My.Resources.Resources.Main_Blue_Press
        Me.btnNoPermissionRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoPermissionRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnNoPermissionRetry.ForeColor = System.Drawing.Color.White
        Me.btnNoPermissionRetry.Location = New System.Drawing.Point(140, 321)
        Me.btnNoPermissionRetry.Name = "btnNoPermissionRetry"
        Me.btnNoPermissionRetry.Radius = 2
        Me.btnNoPermissionRetry.Size = New System.Drawing.Size(120, 32)
        Me.btnNoPermissionRetry.TabIndex = 7
        Me.btnNoPermissionRetry.Text = "Retry"
        Me.btnNoPermissionRetry.UseVisualStyleBackColor = True
        '
        'picNoPermission
        '
        Me.picNoPermission.Image = Global.AirClient.My.Resources.Resources.nopermission_package
        Me.picNoPermission.Location = New System.Drawing.Point(89, 47)
        Me.picNoPermission.Margin = New System.Windows.Forms.Padding(0)
        Me.picNoPermission.Name = "picNoPermission"
        Me.picNoPermission.Size = New System.Drawing.Size(222, 214)
        Me.picNoPermission.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoPermission.TabIndex = 0
        Me.picNoPermission.TabStop = False
        '
        'pnlSearch
        '
        Me.pnlSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.pnlSearch.Controls.Add(Me.txtSearchContacts)
        Me.pnlSearch.Controls.Add(Me.btnFilter)
        Me.pnlSearch.Controls.Add(Me.lblLoadingFailure)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearch.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(1194, 45)
        Me.pnlSearch.TabIndex = 4
        Me.pnlSearch.Visible = False
        '
        'txtSearchContacts
        '
        Me.txtSearchContacts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSearchContacts.BackColor = System.Drawing.Color.Transparent
        Me.txtSearchContacts.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtSearchContacts.Image = Global.AirClient.My.Resources.Resources.Search
        Me.txtSearchContacts.Location = New System.Drawing.Point(20, 9)
        Me.txtSearchContacts.Name = "txtSearchContacts"
        Me.txtSearchContacts.Size = New System.Drawing.Size(256, 26)
        Me.txtSearchContacts.TabIndex = 7
        Me.txtSearchContacts.PromptText = "Search"
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.BackColor = System.Drawing.Color.Transparent
        Me.btnFilter.BackgroundImageFocusedType = Global.AirClient.My.Resources.Resources.addcontact_filter_nor
        Me.btnFilter.BackgroundImageGeneralType = Global.AirClient.My.Resources.Resources.addcontact_filter_nor
        Me.btnFilter.BackgroundImageHighlightedType = Global.AirClient.My.Resources.Resources.addcontact_filter_nor
        Me.btnFilter.BackgroundImageSelectedType = Global.AirClient.My.Resources.Resources.addcontact_filter_press
        Me.btnFilter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFilter.ForeColor = System.Drawing.Color.DimGray
        Me.btnFilter.Location = New System.Drawing.Point(1160, 7)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Radius = 0
        Me.btnFilter.Size = New System.Drawing.Size(30, 30)
        Me.btnFilter.TabIndex = 8
        Me.btnFilter.UseVisualStyleBackColor = False
        '
        'lblLoadingFailure
        '
        Me.lblLoadingFailure.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblLoadingFailure.ForeColor = System.Drawing.Color.Black
        Me.lblLoadingFailure.Location = New System.Drawing.Point(0, 50)
        Me.lblLoadingFailure.Name = "lblLoadingFailure"
        Me.lblLoadingFailure.Text = "   AirDroid Personal cannot access your call logs while your device is in use." &
    " "
        Me.lblLoadingFailure.Visible = False
        '
        'pnlNoContacts
        '
        Me.pnlNoContacts.Controls.Add(Me.lblNoRow)
        Me.pnlNoContacts.Controls.Add(Me.btnNoRowRetry)
        Me.pnlNoContacts.Controls.Add(Me.picNoRow)
        Me.pnlNoContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoContacts.Location = New System.Drawing.Point(0, 45)
        Me.pnlNoContacts.Name = "pnlNoContacts"
        Me.pnlNoContacts.Size = New System.Drawing.Size(1194, 608)
        Me.pnlNoContacts.TabIndex = 9
        Me.pnlNoContacts.Visible = False
        '
        'lblNoRow
        '
        Me.lblNoRow.BackColor = System.Drawing.Color.Transparent
        Me.lblNoRow.Font = New System.Drawing.Font("Microsoft YaHei UI", 20.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoRow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.lblNoRow.Location = New System.Drawing.Point(0, 250)
        Me.lblNoRow.Name = "lblNoRow"
        Me.lblNoRow.Size = New System.Drawing.Size(1194, 36)
        Me.lblNoRow.TabIndex = 10
        Me.lblNoRow.Text = "No Text Messages"
        '
        'btnNoRowRetry
        '
        Me.btnNoRowRetry.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnNoRowRetry.BackColor = System.Drawing.Color.Black
        Me.btnNoRowRetry.BackgroundImageFocusedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnNoRowRetry.BackgroundImageGeneralType = Global.AirClient.My.Resources.Resources.Main_Green_Normal
        Me.btnNoRowRetry.BackgroundImageHighlightedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnNoRowRetry.BackgroundImageSelectedType = Global.AirClient.My.Resources.Resources.Main_Green_Press
        Me.btnNoRowRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNoRowRetry.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnNoRowRetry.ForeColor = System.Drawing.Color.White
        Me.btnNoRowRetry.Location = New System.Drawing.Point(586, 338)
        Me.btnNoRowRetry.Name = "btnNoRowRetry"
        Me.btnNoRowRetry.Radius = 2
        Me.btnNoRowRetry.Size = New System.Drawing.Size(120, 32)
        Me.btnNoRowRetry.TabIndex = 7
        Me.btnNoRowRetry.Text = "Retry"
        Me.btnNoRowRetry.UseVisualStyleBackColor = True
        Me.btnNoRowRetry.Visible = False
        '
        'picNoRow
        '
        Me.picNoRow.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picNoRow.Image = Global.AirClient.My.Resources.Resources.permissionBanner
        Me.picNoRow.Location = New System.Drawing.Point(212, 0)
        Me.picNoRow.Name = "picNoRow"
        Me.picNoRow.Size = New System.Drawing.Size(804, 240)
        Me.picNoRow.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoRow.TabIndex = 6
        Me.picNoRow.TabStop = False
        '
        'mnuFilter
        '
        Me.mnuFilter.Name = "mnuFilter"
        Me.mnuFilter.OwnerItem = Me.ToolStripMenuItem2
        Me.mnuFilter.Size = New System.Drawing.Size(300, 454)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDown = Me.mnuFilter
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(59, 20)
        Me.ToolStripMenuItem2.Text = "Filter"
        '
        'picLoading
        '
        Me.picLoading.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.picLoading.BackColor = System.Drawing.Color.Transparent
        Me.picLoading.Image = Global.AirClient.My.Resources.Resources.Spinner
        Me.picLoading.Location = New System.Drawing.Point(410, 44)
        Me.picLoading.Name = "picLoading"
        Me.picLoading.Size = New System.Drawing.Size(64, 64)
        Me.picLoading.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picLoading.TabIndex = 3
        Me.picLoading.TabStop = False
        '
        'tlpTitle
        '
        Me.tlpTitle.ColumnCount = 1
        Me.tlpTitle.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpTitle.Controls.Add(Me.pnlPushTitle, 0, 0)
        Me.tlpTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpTitle.Location = New System.Drawing.Point(3, 3)
        Me.tlpTitle.Name = "tlpTitle"
        Me.tlpTitle.RowCount = 2
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.tlpTitle.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpTitle.Size = New System.Drawing.Size(1194, 50)
        Me.tlpTitle.TabIndex = 11
        '
        'pnlPushTitle
        '
        Me.pnlPushTitle.Controls.Add(Me.pnlNoSearchContacts)
        Me.pnlPushTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPushTitle.Location = New System.Drawing.Point(0, 0)
        Me.pnlPushTitle.Name = "pnlPushTitle"
        Me.pnlPushTitle.Size = New System.Drawing.Size(1194, 50)
        Me.pnlPushTitle.TabIndex = 11
        Me.pnlPushTitle.Visible = False
        '
        'pnlNoSearchContacts
        '
        Me.pnlNoSearchContacts.Controls.Add(Me.picNoSearch)
        Me.pnlNoSearchContacts.Controls.Add(Me.lblNoSearch)
        Me.pnlNoSearchContacts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoSearchContacts.Location = New System.Drawing.Point(0, 0)
        Me.pnlNoSearchContacts.Name = "pnlNoSearchContacts"
        Me.pnlNoSearchContacts.Size = New System.Drawing.Size(1194, 50)
        Me.pnlNoSearchContacts.TabIndex = 10
        Me.pnlNoSearchContacts.Visible = False
        '
        'picNoSearch
        '
        Me.picNoSearch.Image = Global.AirClient.My.Resources.Resources.Contact_noresult
        Me.picNoSearch.Location = New System.Drawing.Point(0, 0)
        Me.picNoSearch.Margin = New System.Windows.Forms.Padding(0)
        Me.picNoSearch.Name = "picNoSearch"
        Me.picNoSearch.Size = New System.Drawing.Size(300, 50)
        Me.picNoSearch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNoSearch.TabIndex = 1
        Me.picNoSearch.TabStop = False
        '
        'lblNoSearch
        '
        Me.lblNoSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblNoSearch.Font = New System.Drawing.Font("Microsoft YaHei UI", 14.0!, System.Drawing.FontStyle.Regular)
        Me.lblNoSearch.Location = New System.Drawing.Point(0, 0)
        Me.lblNoSearch.Name = "lblNoSearch"
        Me.lblNoSearch.Size = New System.Drawing.Size(300, 50)
        Me.lblNoSearch.TabIndex = 6
        '
        'UcGuidanceBindingDevice1
        '
        Me.UcGuidanceBindingDevice1.BackColor = System.Drawing.Color.Transparent
        Me.UcGuidanceBindingDevice1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDevice1.GuidanceColum = 59
        Me.UcGuidanceBindingDevice1.GuidanceImg = Global.AirClient.My.Resources.Resources.Intro_BannerOptimized6_ZH
        Me.UcGuidanceBindingDevice1.GuidanceImgColum = 59
        Me.UcGuidanceBindingDevice1.GuidanceImgRowspan = 1
        Me.UcGuidanceBindingDevice1.GuidanceRowspan = 1
        Me.UcGuidanceBindingDevice1.IsNeedSpecialDevice = False
        Me.UcGuidanceBindingDevice1.Location = New System.Drawing.Point(0, 56)
        Me.UcGuidanceBindingDevice1.Margin = New System.Windows.Forms.Padding(0)
        Me.UcGuidanceBindingDevice1.Name = "UcGuidanceBindingDevice1"
        Me.UcGuidanceBindingDevice1.Size = New System.Drawing.Size(1200, 23)
        Me.UcGuidanceBindingDevice1.TabIndex = 17
        Me.UcGuidanceBindingDevice1.TitleText = "TitleText"
        Me.UcGuidanceBindingDevice1.TitleTextColum = 59
        Me.UcGuidanceBindingDevice1.TitleTextRowspan = 1
        Me.UcGuidanceBindingDevice1.Visible = False
        '
        'frmContacts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1204, 739)
        Me.Controls.Add(Me.tlpMain)
        Me.Name = "frmContacts"
        Me.Controls.SetChildIndex(Me.tlpMain, 0)
        Me.tlpMain.ResumeLayout(False)
        Me.pnlContainer.ResumeLayout(False)
        Me.pnlShowAllDevice.ResumeLayout(False)
        Me.pnlFileEmpty.ResumeLayout(False)
        Me.pnlFileEmpty.PerformLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoadingFail.ResumeLayout(False)
        Me.pnlLoadingFail.PerformLayout()
        CType(Me.picLoadingFailure, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNoCallLog.ResumeLayout(False)
        Me.pnlNoCallLog.PerformLayout()
        Me.pnlSplit.ResumeLayout(False)
        Me.pnlNoPermission.ResumeLayout(False)
        CType(Me.picNoPermission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlNoContacts.ResumeLayout(False)
        Me.pnlNoContacts.PerformLayout()
        CType(Me.picNoRow, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuFilter.ResumeLayout(False)
        CType(Me.picLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpTitle.ResumeLayout(False)
        Me.pnlPushTitle.ResumeLayout(False)
        Me.pnlNoSearchContacts.ResumeLayout(False)
        Me.pnlNoSearchContacts.PerformLayout()
        CType(Me.picNoSearch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents pnlContainer As Components.tbPanel
    Friend WithEvents pnlGroups As Components.tbPanel
    Friend WithEvents pnlShowAllDevice As Components.tbPanel
    Friend WithEvents pnlFileEmpty As Components.tbPanel
    Friend WithEvents lblNoMessage As Label
    Friend WithEvents picNoMessage As PictureBox
    Friend WithEvents pnlLoadingFail As Panel
    Friend WithEvents btnRetry As Components.tbButton
    Friend WithEvents picLoadingFailure As PictureBox
    Friend WithEvents pnlNoCallLog As Panel
    Friend WithEvents lblNoRowsdfsdfs As Label
    Friend WithEvents pnlSplit As Panel
    Friend WithEvents pnlDevice As Panel
    Friend WithEvents pnlDeviceUpdate As Panel
    Friend WithEvents pnlNoPermission As Panel
    Friend WithEvents lblNoPermission As tbMultilineLable
    Friend WithEvents btnNoPermissionRetry As Components.tbButton
    Friend WithEvents picNoPermission As PictureBox
    Friend WithEvents pnlSearch As Panel
    Friend WithEvents txtSearchContacts As Components.tbSearch
    Friend WithEvents lblLoadingFailure As tbMultilineLable
    Friend WithEvents pnlNoContacts As Panel
    Friend WithEvents lblNoRow As tbMultilineLable
    Friend WithEvents btnNoRowRetry As Components.tbButton
    Friend WithEvents picNoRow As PictureBox
    Friend WithEvents picLoading As Components.tbPictureBox
    Friend WithEvents UcGuidanceBindingDevice1 As ucGuidanceBindingDevice
    Friend WithEvents btnFilter As Components.tbButton
    Friend WithEvents mnuFilter As AirContactContextMenuStrip
    Friend WithEvents tlpTitle As TableLayoutPanel
    Friend WithEvents pnlPushTitle As Components.tbPanel
    Friend WithEvents pnlNoSearchContacts As Panel
    Friend WithEvents picNoSearch As PictureBox
    Friend WithEvents lblNoSearch As Label
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
End Class
