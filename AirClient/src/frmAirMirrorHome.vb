Imports quameVik
Imports quameVik.Android
Imports quameVik.CoreFoundation
Imports quameVik.Components
Imports System.ComponentModel
Imports System.Web

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAirMirrorHome
    Inherits frmAirBase

#Region "Properties"
    ''' <summary>
    ''' The Android phone of sending SMS，may change anytime you selected.
    ''' </summary>
    Private mAndroidSMS As IAndroidSMS

    Private mStrDBFilePath As String
    Private mListContracts As List(Of Contact)
    Private mCurrentGroup As DataGridViewRow
    Private mThrExport As Threading.Thread
    Private mTasks As Dictionary(Of String, String)
    Private mTaskPaths As Dictionary(Of String, MultiThreadDownloadItemInfo)
    Private mPathHtml As String
    Private mstrIconPath As String
    Private mblnLoadFirst As Boolean
    ''' <summary>
    ''' Load all groups, contact, photo...
    ''' </summary>
    Private mBkgLoadGroups As BackgroundWorker
    Private mBkgRefreshGroups As BackgroundWorker
    Private mBkgSearch As BackgroundWorker
    Private mThreadLoadMessage As Threading.Thread
    ''' <summary>
    ''' Created in InitControls and filled into pnlDevices. Its OnDeviceChange event drives
    ''' OnDeviceSelectionChange, and that in turn calls SwitchView.
    ''' </summary>
    Private mDeviceControl As AirDeviceControl
    Private mDownManager As MultiThreadDownload
    ''' <summary>
    ''' Indicates the main windows is dragdroping.
    ''' </summary>
    Private frmDragDrop As tbBaseGuiForm
    Protected mContactDB As AirdroidContact
    Private mInserting As Boolean
    Private mIsSeaching As Boolean
    Private mDeleting As Boolean
    Private mIsRefreshing As Boolean
    Private mDeletingItems As JsonArray
    Private mIgnoreFileNames As Dictionary(Of String, String)
    Private mCurrentTasks As List(Of MultiThreadDownloadItemInfo)
    Private mCurrentTaskStart As Integer
    Private mHasDeviceLoaded As Dictionary(Of String, Boolean)
    Private mHasWebLoaded As Dictionary(Of String, Boolean)
    Private mCloudDownloadItem As Dictionary(Of String, MultiThreadDownloadItem)
    Private mTaskCount As Dictionary(Of String, Integer)
    Private pnlDragDrop As TransparentPanel
    Private mDeviceAndTasks As Dictionary(Of String, List(Of MultiThreadDownloadItemInfo))
    Private mDeviceAndTasksStart As Dictionary(Of String, Integer)
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mPassTime As Long
    ''' <summary>
    ''' SwitchView writes this after it has replaced SingleDevice with NoDevice when no phone is
    ''' set, so it holds the view actually shown.
    ''' </summary>
    Public mCurrentView As ViewStyle


    ''' <summary>
    ''' These held pages are created the first time SwitchView asks for them and are then reused,
    ''' keeping their state between switches.
    ''' </summary>
    Private mSend As frmSendFileByEmail
    Private mHomePage As frmHomepage
    Private mNearby As frmNearbyDeviceListview
    Private mFriends As frmFriends
    ''' <summary>
    ''' This page and mUSB are the only held pages that SwitchView builds again once they are
    ''' disposed. The others are built only while still Nothing.
    ''' </summary>
    Private mSystemNotification As frmSystemNotify
    Private mAirMirrorGuide As frmAirMirrorGuide
    Private mUSB As frmUSBWeb

    ''' <summary>
    ''' Maps a phone's SerialNumber to its tool window. It is filled only by ShowAirMirror.
    ''' </summary>
    Private mTabs As New Dictionary(Of String, frmAirTabControl)
    Private mHasShowUpdate As Boolean
    ''' <summary>
    ''' Only Show AirCloud when clicked
    ''' </summary>
    Private mHasShowAirCloud As Dictionary(Of String, Boolean)
    Private mHasShownFileManagement As Dictionary(Of String, Boolean)
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer
    ''' <summary>
    ''' Created in InitControls from the ad service's list. Its panel is shown only when that list
    ''' has at least one entry.
    ''' </summary>
    Private mAd As ucAdvertisement

#End Region

    ''' <summary>
    ''' The base constructor stores the application before the designer runs, so mApplication is
    ''' already set when InitControls later builds pages with it.
    ''' </summary>
    Public Sub New(app As IApplication)
        MyBase.New(app)
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only the designer's components container, which holds the two timers, is disposed here.
        ' Controls are left to the base Dispose.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.pnlControl = New quameVik.Components.tbPanel()
        Me.btnExport = New quameVik.Components.tbButton()
        Me.btnSave = New quameVik.Components.tbButton()
        Me.btnDelete = New quameVik.Components.tbButton()
        Me.btnImport = New quameVik.Components.tbButton()
        Me.tlpMain = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlContainer = New quameVik.Components.tbPanel()
        Me.txtSearchFile = New quameVik.Components.tbSearch()
        Me.munSearch = New quameVik.Components.tbContextMenuStrip()
        Me.tsmiSearchCurrentGroup = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSearchContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.munExport = New quameVik.Components.tbContextMenuStrip()
        Me.tsmiExportToTxt = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToTxtSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToTxtAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcelSelected = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiExportToExcelAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnlSendMessage = New quameVik.Components.tbPanel()
        Me.lblSendMessageStatus = New quameVik.Components.tbLabel()
        Me.btnSend = New quameVik.Components.tbButton()
        Me.btnRefresh = New quameVik.Components.tbButton()
        Me.lblTitle = New quameVik.Components.tbLabel()
        Me.pnlLeft = New quameVik.Components.tbPanel()
        Me.rtxtSMSMessage = New AirClient.tbRichTextBoxMenu()
        Me.pnlGroups = New System.Windows.Forms.Panel()
        Me.pnlCloseiCloud = New quameVik.Components.tbPanel()
        Me.lblStep4 = New System.Windows.Forms.Label()
        Me.lblStep3 = New System.Windows.Forms.Label()
        Me.lblStep2 = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.lblTurnOffiCloud = New System.Windows.Forms.Label()
        Me.picCloseiCloud = New System.Windows.Forms.PictureBox()
        Me.picStep = New System.Windows.Forms.PictureBox()
        Me.lbliCloudDescriprion = New System.Windows.Forms.Label()
        Me.picCloud = New System.Windows.Forms.PictureBox()
        Me.picStep4 = New quameVik.Components.tbPictureBox()
        Me.picStep1 = New quameVik.Components.tbPictureBox()
        Me.picStep2 = New quameVik.Components.tbPictureBox()
        Me.picStep3 = New quameVik.Components.tbPictureBox()
        Me.pnlDelete = New quameVik.Components.tbPanel()
        Me.lblDeleteInfo = New System.Windows.Forms.LinkLabel()
        Me.pnlDatagridview = New System.Windows.Forms.Panel()
        Me.picWebLoading = New System.Windows.Forms.PictureBox()
        Me.pnlWeb = New quameVik.Components.tbPanel()
        Me.tbWeb = New quameVik.Components.tbWebBrowserEx()
        Me.pnlLoading = New System.Windows.Forms.Panel()
        Me.lblLoading = New System.Windows.Forms.Label()
        Me.pbLoading = New System.Windows.Forms.PictureBox()
        Me.pnlFileEmpty = New quameVik.Components.tbPanel()
        Me.lblNoMessage = New System.Windows.Forms.Label()
        Me.picNoMessage = New System.Windows.Forms.PictureBox()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.UcGuidanceBindingDeviceFile = New AirClient.ucGuidanceBindingDevice()
        Me.UcGuidanceBindingDeviceSendByEmail = New AirClient.ucGuidanceBindingDevice()
        Me.tmrStart = New System.Windows.Forms.Timer(Me.components)
        Me.pnlGuide = New quameVik.Components.tbPanel()
        Me.Label1 = New quameVik.Components.tbLabel()
        Me.pnlTab = New quameVik.Components.tbPanel()
        Me.tmrNoDevice = New System.Windows.Forms.Timer(Me.components)
        Me.tlpLeft = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlDevices = New quameVik.Components.tbPanel()
        Me.pnlAdvertisement = New quameVik.Components.tbPanel()
        Me.btnFace = New quameVik.Components.tbButton()
        Me.btnAirMirror = New quameVik.Components.tbButton()
        Me.pnlControl.SuspendLayout()
        Me.tlpMain.SuspendLayout()
        Me.pnlContainer.SuspendLayout()
        Me.munSearch.SuspendLayout()
        Me.munExport.SuspendLayout()
        Me.pnlSendMessage.SuspendLayout()
        Me.pnlLeft.SuspendLayout()
        CType(Me.picCloseiCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStep3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDelete.SuspendLayout()
        Me.pnlDatagridview.SuspendLayout()
        CType(Me.picWebLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLoading.SuspendLayout()
        CType(Me.pbLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFileEmpty.SuspendLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGuide.SuspendLayout()
        Me.pnlTab.SuspendLayout()
        Me.tlpLeft.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControl
        '
        Me.pnlControl.Controls.Add(Me.btnExport)
        Me.pnlControl.Controls.Add(Me.btnSave)
        Me.pnlControl.Controls.Add(Me.btnDelete)
        Me.pnlControl.Controls.Add(Me.btnImport)
        Me.pnlControl.Controls.Add(Me.btnFace)
        Me.pnlControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlControl.Location = New System.Drawing.Point(583, 0)
        Me.pnlControl.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlControl.Name = "pnlControl"
        Me.pnlControl.Size = New System.Drawing.Size(642, 33)
        Me.pnlControl.TabIndex = 17
        '
        'btnExport
        '
        Me.btnExport.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnExport.Enabled = False
        Me.btnExport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnExport.FlatAppearance.BorderSize = 0
        Me.btnExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.btnExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnExport.Image = Global.AirClient.My.Resources.Resources.f_btn_export_n
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.Location = New System.Drawing.Point(44, 0)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(60, 33)
        Me.btnExport.TabIndex = 24
        Me.btnExport.Text = "导出"
        Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExport.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnSave.Enabled = False
        Me.btnSave.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnSave.FlatAppearance.BorderSize = 0
        Me.btnSave.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.btnSave.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnSave.Image = Global.AirClient.My.Resources.Resources.f_btn_save_n
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(104, 0)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 33)
        Me.btnSave.TabIndex = 23
        Me.btnSave.Text = "保存"
        Me.btnSave.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelete.Enabled = False
        Me.btnDelete.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnDelete.FlatAppearance.BorderSize = 0
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.btnDelete.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnDelete.Image = Global.AirClient.My.Resources.Resources.f_btn_delete_n
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.Location = New System.Drawing.Point(164, 0)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(60, 33)
        Me.btnDelete.TabIndex = 22
        Me.btnDelete.Text = "删除"
        Me.btnDelete.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnImport
        '
        Me.btnImport.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnImport.Enabled = False
        Me.btnImport.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnImport.FlatAppearance.BorderSize = 0
        Me.btnImport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnImport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImport.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.btnImport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnImport.Image = Global.AirClient.My.Resources.Resources.f_btn_import_n
        Me.btnImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImport.Location = New System.Drawing.Point(224, 0)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(60, 33)
        Me.btnImport.TabIndex = 21
        Me.btnImport.Text = "导入"
        Me.btnImport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImport.UseVisualStyleBackColor = True
        '
        'tlpMain
        '
        Me.tlpMain.ColumnCount = 2
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Controls.Add(Me.pnlControl, 1, 0)
        Me.tlpMain.Controls.Add(Me.pnlContainer, 0, 0)
        Me.tlpMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpMain.Location = New System.Drawing.Point(0, 0)
        Me.tlpMain.Margin = New System.Windows.Forms.Padding(0)
        Me.tlpMain.Name = "tlpMain"
        Me.tlpMain.RowCount = 1
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpMain.Size = New System.Drawing.Size(1225, 33)
        Me.tlpMain.TabIndex = 0
        '
        'pnlContainer
        '
        Me.pnlContainer.Controls.Add(Me.txtSearchFile)
        Me.pnlContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlContainer.Location = New System.Drawing.Point(0, 0)
        Me.pnlContainer.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlContainer.Name = "pnlContainer"
        Me.pnlContainer.Size = New System.Drawing.Size(583, 33)
        Me.pnlContainer.TabIndex = 1
        '
        'txtSearchFile
        '
        Me.txtSearchFile.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.txtSearchFile.ContextMenuStrip = Me.munSearch
        Me.txtSearchFile.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtSearchFile.Location = New System.Drawing.Point(488, 5)
        Me.txtSearchFile.Name = "txtSearchFile"
        Me.txtSearchFile.PlaceHolder = "搜索联系人、信息..."
        Me.txtSearchFile.PromptFont = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.txtSearchFile.PromptText = "搜索联系人、信息..."
        Me.txtSearchFile.PromptTextBrush = New System.Drawing.SolidBrush(System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer)))
        Me.txtSearchFile.ShowClose = True
        Me.txtSearchFile.Size = New System.Drawing.Size(216, 24)
        Me.txtSearchFile.TabIndex = 0
        '
        'munSearch
        '
        Me.munSearch.BackColor = System.Drawing.Color.White
        Me.munSearch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.munSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSearchCurrentGroup, Me.tsmiSearchAll, Me.tsmiSearchContact})
        Me.munSearch.Name = "munSearch"
        Me.munSearch.Size = New System.Drawing.Size(113, 70)
        '
        'tsmiSearchCurrentGroup
        '
        Me.tsmiSearchCurrentGroup.Checked = True
        Me.tsmiSearchCurrentGroup.CheckOnClick = True
        Me.tsmiSearchCurrentGroup.CheckState = System.Windows.Forms.CheckState.Checked
        Me.tsmiSearchCurrentGroup.Name = "tsmiSearchCurrentGroup"
        Me.tsmiSearchCurrentGroup.Size = New System.Drawing.Size(112, 22)
        Me.tsmiSearchCurrentGroup.Tag = "SearchMode"
        Me.tsmiSearchCurrentGroup.Text = "当前组"
        '
        'tsmiSearchAll
        '
        Me.tsmiSearchAll.CheckOnClick = True
        Me.tsmiSearchAll.Name = "tsmiSearchAll"
        Me.tsmiSearchAll.Size = New System.Drawing.Size(112, 22)
        Me.tsmiSearchAll.Tag = "SearchMode"
        Me.tsmiSearchAll.Text = "全部组"
        '
        'tsmiSearchContact
        '
        Me.tsmiSearchContact.CheckOnClick = True
        Me.tsmiSearchContact.Name = "tsmiSearchContact"
        Me.tsmiSearchContact.Size = New System.Drawing.Size(112, 22)
        Me.tsmiSearchContact.Tag = "SearchMode"
        Me.tsmiSearchContact.Text = "联系"
        '
        'munExport
        '
        Me.munExport.BackColor = System.Drawing.Color.White
        Me.munExport.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.munExport.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToTxt, Me.tsmiExportToExcel})
        Me.munExport.Name = "munExport"
        Me.munExport.Size = New System.Drawing.Size(105, 48)
        '
        'tsmiExportToTxt
        '
        Me.tsmiExportToTxt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToTxtSelected, Me.tsmiExportToTxtAll})
        Me.tsmiExportToTxt.Name = "tsmiExportToTxt"
        Me.tsmiExportToTxt.Size = New System.Drawing.Size(103, 22)
        Me.tsmiExportToTxt.Text = "文本"
        '
        'tsmiExportToExcel
        '
        Me.tsmiExportToExcel.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiExportToExcelSelected, Me.tsmiExportToExcelAll})
        Me.tsmiExportToExcel.Name = "tsmiExportToExcel"
        Me.tsmiExportToExcel.Size = New System.Drawing.Size(103, 22)
        Me.tsmiExportToExcel.Text = "Excel"
        '
        'tsmiExportToTxtSelected
        '
        Me.tsmiExportToTxtSelected.Name = "tsmiExportToTxtSelected"
        Me.tsmiExportToTxtSelected.Size = New System.Drawing.Size(100, 22)
        Me.tsmiExportToTxtSelected.Text = "选中"
        Me.tsmiExportToTxtSelected.Visible = False
        '
        'tsmiExportToTxtAll
        '
        Me.tsmiExportToTxtAll.Name = "tsmiExportToTxtAll"
        Me.tsmiExportToTxtAll.Size = New System.Drawing.Size(100, 22)
        Me.tsmiExportToTxtAll.Text = "全部"
        Me.tsmiExportToTxtAll.Visible = False
        '
        'tsmiExportToExcelSelected
        '
        Me.tsmiExportToExcelSelected.Name = "tsmiExportToExcelSelected"
        Me.tsmiExportToExcelSelected.Size = New System.Drawing.Size(100, 22)
        Me.tsmiExportToExcelSelected.Text = "选中"
        Me.tsmiExportToExcelSelected.Visible = False
        '
        'tsmiExportToExcelAll
        '
        Me.tsmiExportToExcelAll.Name = "tsmiExportToExcelAll"
        Me.tsmiExportToExcelAll.Size = New System.Drawing.Size(100, 22)
        Me.tsmiExportToExcelAll.Text = "全部"
        Me.tsmiExportToExcelAll.Visible = False
        '
        'pnlSendMessage
        '
        Me.pnlSendMessage.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.pnlSendMessage.Controls.Add(Me.lblSendMessageStatus)
        Me.pnlSendMessage.Controls.Add(Me.btnSend)
        Me.pnlSendMessage.Controls.Add(Me.btnRefresh)
        Me.pnlSendMessage.Controls.Add(Me.lblTitle)
        Me.pnlSendMessage.Location = New System.Drawing.Point(12, 457)
        Me.pnlSendMessage.Name = "pnlSendMessage"
        Me.pnlSendMessage.Size = New System.Drawing.Size(577, 22)
        Me.pnlSendMessage.TabIndex = 2
        Me.pnlSendMessage.Visible = False
        '
        'lblSendMessageStatus
        '
        Me.lblSendMessageStatus.Font = New System.Drawing.Font("Microsoft YaHei UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblSendMessageStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.lblSendMessageStatus.Location = New System.Drawing.Point(366, 3)
        Me.lblSendMessageStatus.Name = "lblSendMessageStatus"
        Me.lblSendMessageStatus.Size = New System.Drawing.Size(54, 19)
        Me.lblSendMessageStatus.TabIndex = 8
        Me.lblSendMessageStatus.Text = "0/160"
        Me.lblSendMessageStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnSend
        '
        Me.btnSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSend.Location = New System.Drawing.Point(479, 0)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(85, 22)
        Me.btnSend.TabIndex = 6
        Me.btnSend.Text = "发送(Enter)"
        Me.btnSend.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSend.Tip = Nothing
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(435, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(36, 22)
        Me.btnRefresh.TabIndex = 7
        Me.btnRefresh.Text = "刷新"
        Me.btnRefresh.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRefresh.Tip = Nothing
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft YaHei UI", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(282, 7)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(90, 15)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "快捷文本："
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTitle.UseMnemonic = False
        '
        'pnlLeft
        '
        Me.pnlLeft.Controls.Add(Me.rtxtSMSMessage)
        Me.pnlLeft.Controls.Add(Me.pnlGroups)
        Me.pnlLeft.Controls.Add(Me.pnlCloseiCloud)
        Me.pnlLeft.Controls.Add(Me.pnlDelete)
        Me.pnlLeft.Controls.Add(Me.pnlDatagridview)
        Me.pnlLeft.Controls.Add(Me.pnlSplit)
        Me.pnlLeft.Controls.Add(Me.UcGuidanceBindingDeviceFile)
        Me.pnlLeft.Controls.Add(Me.UcGuidanceBindingDeviceSendByEmail)
        Me.pnlLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLeft.Location = New System.Drawing.Point(579, 68)
        Me.pnlLeft.Name = "pnlLeft"
        Me.pnlLeft.Size = New System.Drawing.Size(646, 625)
        Me.pnlLeft.TabIndex = 1
        '
        'rtxtSMSMessage
        '
        Me.rtxtSMSMessage.BackColor = System.Drawing.Color.White
        Me.rtxtSMSMessage.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtxtSMSMessage.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.rtxtSMSMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer))
        Me.rtxtSMSMessage.Location = New System.Drawing.Point(36, 227)
        Me.rtxtSMSMessage.Name = "rtxtSMSMessage"
        Me.rtxtSMSMessage.Size = New System.Drawing.Size(254, 78)
        Me.rtxtSMSMessage.TabIndex = 1
        Me.rtxtSMSMessage.Visible = False
        Me.rtxtSMSMessage.Text = ""
        '
        'pnlGroups
        '
        Me.pnlGroups.BackColor = System.Drawing.Color.White
        Me.pnlGroups.Location = New System.Drawing.Point(36, 8)
        Me.pnlGroups.Name = "pnlGroups"
        Me.pnlGroups.Size = New System.Drawing.Size(190, 24)
        Me.pnlGroups.TabIndex = 0
        Me.pnlGroups.Visible = False
        '
        'pnlCloseiCloud
        '
        Me.pnlCloseiCloud.Controls.Add(Me.lblStep4)
        Me.pnlCloseiCloud.Controls.Add(Me.lblStep3)
        Me.pnlCloseiCloud.Controls.Add(Me.lblStep2)
        Me.pnlCloseiCloud.Controls.Add(Me.lblStep1)
        Me.pnlCloseiCloud.Controls.Add(Me.lblTurnOffiCloud)
        Me.pnlCloseiCloud.Controls.Add(Me.picCloseiCloud)
        Me.pnlCloseiCloud.Controls.Add(Me.picStep)
        Me.pnlCloseiCloud.Controls.Add(Me.lbliCloudDescriprion)
        Me.pnlCloseiCloud.Controls.Add(Me.picCloud)
        Me.pnlCloseiCloud.Controls.Add(Me.picStep4)
        Me.pnlCloseiCloud.Controls.Add(Me.picStep1)
        Me.pnlCloseiCloud.Controls.Add(Me.picStep2)
        Me.pnlCloseiCloud.Controls.Add(Me.picStep3)
        Me.pnlCloseiCloud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCloseiCloud.Location = New System.Drawing.Point(0, 0)
        Me.pnlCloseiCloud.Name = "pnlCloseiCloud"
        Me.pnlCloseiCloud.Padding = New System.Windows.Forms.Padding(36, 0, 36, 40)
        Me.pnlCloseiCloud.Size = New System.Drawing.Size(646, 625)
        Me.pnlCloseiCloud.TabIndex = 6
        Me.pnlCloseiCloud.Visible = False
        '
        'lblStep4
        '
        Me.lblStep4.BackColor = System.Drawing.Color.White
        Me.lblStep4.Location = New System.Drawing.Point(499, 518)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.Size = New System.Drawing.Size(113, 33)
        Me.lblStep4.TabIndex = 73
        Me.lblStep4.Text = "Step 4：点击关闭按键来关闭 iCloud 照片共享"
        '
        'lblStep3
        '
        Me.lblStep3.BackColor = System.Drawing.Color.White
        Me.lblStep3.Location = New System.Drawing.Point(393, 402)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(193, 60)
        Me.lblStep3.TabIndex = 72
        Me.lblStep3.Text = "Step 3：点击iDevice的照片进入照片浏览界面，" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "向右滑动到照片分享页面。"
        '
        'lblStep2
        '
        Me.lblStep2.Location = New System.Drawing.Point(202, 269)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(154, 33)
        Me.lblStep2.TabIndex = 71
        Me.lblStep2.Text = "Step 2：选择 iCloud"
        '
        'lblStep1
        '
        Me.lblStep1.BackColor = System.Drawing.Color.White
        Me.lblStep1.Location = New System.Drawing.Point(38, 158)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(154, 39)
        Me.lblStep1.TabIndex = 70
        Me.lblStep1.Text = "Step 1：在菜单下滑时点击设置进" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "入设置页面。"
        '
        'lblTurnOffiCloud
        '
        Me.lblTurnOffiCloud.BackColor = System.Drawing.Color.Transparent
        Me.lblTurnOffiCloud.Font = New System.Drawing.Font("Microsoft YaHei", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblTurnOffiCloud.Location = New System.Drawing.Point(0, 47)
        Me.lblTurnOffiCloud.Name = "lblTurnOffiCloud"
        Me.lblTurnOffiCloud.Size = New System.Drawing.Size(646, 20)
        Me.lblTurnOffiCloud.TabIndex = 69
        Me.lblTurnOffiCloud.Text = "关闭你的 iCloud 照片共享来远程浏览 iDevice 上的照片"
        Me.lblTurnOffiCloud.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picCloseiCloud
        '
        Me.picCloseiCloud.Image = Global.AirClient.My.Resources.Resources.close_iCloud
        Me.picCloseiCloud.Location = New System.Drawing.Point(488, 337)
        Me.picCloseiCloud.Name = "picCloseiCloud"
        Me.picCloseiCloud.Size = New System.Drawing.Size(137, 221)
        Me.picCloseiCloud.TabIndex = 51
        Me.picCloseiCloud.TabStop = False
        '
        'picStep
        '
        Me.picStep.Image = Global.AirClient.My.Resources.Resources.f_picStep
        Me.picStep.Location = New System.Drawing.Point(201, 204)
        Me.picStep.Name = "picStep"
        Me.picStep.Size = New System.Drawing.Size(245, 54)
        Me.picStep.TabIndex = 68
        Me.picStep.TabStop = False
        '
        'lbliCloudDescriprion
        '
        Me.lbliCloudDescriprion.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.lbliCloudDescriprion.BackColor = System.Drawing.Color.White
        Me.lbliCloudDescriprion.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lbliCloudDescriprion.Location = New System.Drawing.Point(401, 270)
        Me.lbliCloudDescriprion.Name = "lbliCloudDescriprion"
        Me.lbliCloudDescriprion.Size = New System.Drawing.Size(115, 40)
        Me.lbliCloudDescriprion.TabIndex = 67
        Me.lbliCloudDescriprion.Text = "Step 5：关闭开关"
        Me.lbliCloudDescriprion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'picCloud
        '
        Me.picCloud.Image = Global.AirClient.My.Resources.Resources.f_CloseiCloud
        Me.picCloud.Location = New System.Drawing.Point(242, 151)
        Me.picCloud.Name = "picCloud"
        Me.picCloud.Size = New System.Drawing.Size(157, 42)
        Me.picCloud.TabIndex = 50
        Me.picCloud.TabStop = False
        '
        'picStep4
        '
        Me.picStep4.BackgroundImage = Global.AirClient.My.Resources.Resources.f_step4
        Me.picStep4.ErrorImage = Nothing
        Me.picStep4.InitialImage = Nothing
        Me.picStep4.Location = New System.Drawing.Point(501, 520)
        Me.picStep4.Name = "picStep4"
        Me.picStep4.Size = New System.Drawing.Size(102, 30)
        Me.picStep4.TabIndex = 66
        Me.picStep4.TabStop = False
        '
        'picStep1
        '
        Me.picStep1.BackgroundImage = Global.AirClient.My.Resources.Resources.f_Step1
        Me.picStep1.ErrorImage = Nothing
        Me.picStep1.InitialImage = Nothing
        Me.picStep1.Location = New System.Drawing.Point(33, 165)
        Me.picStep1.Name = "picStep1"
        Me.picStep1.Size = New System.Drawing.Size(160, 27)
        Me.picStep1.TabIndex = 63
        Me.picStep1.TabStop = False
        '
        'picStep2
        '
        Me.picStep2.BackgroundImage = Global.AirClient.My.Resources.Resources.f_step23
        Me.picStep2.ErrorImage = Nothing
        Me.picStep2.InitialImage = Nothing
        Me.picStep2.Location = New System.Drawing.Point(202, 206)
        Me.picStep2.Name = "picStep2"
        Me.picStep2.Size = New System.Drawing.Size(92, 50)
        Me.picStep2.TabIndex = 64
        Me.picStep2.TabStop = False
        '
        'picStep3
        '
        Me.picStep3.BackgroundImage = Global.AirClient.My.Resources.Resources.f_step23
        Me.picStep3.ErrorImage = Nothing
        Me.picStep3.InitialImage = Nothing
        Me.picStep3.Location = New System.Drawing.Point(354, 206)
        Me.picStep3.Name = "picStep3"
        Me.picStep3.Size = New System.Drawing.Size(92, 50)
        Me.picStep3.TabIndex = 65
        Me.picStep3.TabStop = False
        '
        'pnlDelete
        '
        Me.pnlDelete.Controls.Add(Me.lblDeleteInfo)
        Me.pnlDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDelete.Location = New System.Drawing.Point(0, 0)
        Me.pnlDelete.Name = "pnlDelete"
        Me.pnlDelete.Size = New System.Drawing.Size(646, 625)
        Me.pnlDelete.TabIndex = 5
        Me.pnlDelete.Visible = False
        '
        'lblDeleteInfo
        '
        Me.lblDeleteInfo.AutoSize = True
        Me.lblDeleteInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblDeleteInfo.Font = New System.Drawing.Font("Microsoft YaHei UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblDeleteInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblDeleteInfo.LinkColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(131, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.lblDeleteInfo.LinkVisited = True
        Me.lblDeleteInfo.Location = New System.Drawing.Point(76, 271)
        Me.lblDeleteInfo.Name = "lblDeleteInfo"
        Me.lblDeleteInfo.Size = New System.Drawing.Size(0, 22)
        Me.lblDeleteInfo.TabIndex = 0
        Me.lblDeleteInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlDatagridview
        '
        Me.pnlDatagridview.BackColor = System.Drawing.Color.White
        Me.pnlDatagridview.Controls.Add(Me.picWebLoading)
        Me.pnlDatagridview.Controls.Add(Me.pnlWeb)
        Me.pnlDatagridview.Controls.Add(Me.pnlLoading)
        Me.pnlDatagridview.Controls.Add(Me.pnlFileEmpty)
        Me.pnlDatagridview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatagridview.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatagridview.Name = "pnlDatagridview"
        Me.pnlDatagridview.Size = New System.Drawing.Size(646, 625)
        Me.pnlDatagridview.TabIndex = 4
        '
        'picWebLoading
        '
        Me.picWebLoading.BackColor = System.Drawing.Color.White
        Me.picWebLoading.ErrorImage = Global.AirClient.My.Resources.Resources.loading
        Me.picWebLoading.InitialImage = Global.AirClient.My.Resources.Resources.loading
        Me.picWebLoading.Location = New System.Drawing.Point(196, 220)
        Me.picWebLoading.Name = "picWebLoading"
        Me.picWebLoading.Size = New System.Drawing.Size(16, 16)
        Me.picWebLoading.TabIndex = 44
        Me.picWebLoading.TabStop = False
        Me.picWebLoading.Visible = False
        '
        'pnlWeb
        '
        Me.pnlWeb.Controls.Add(Me.tbWeb)
        Me.pnlWeb.Location = New System.Drawing.Point(197, 200)
        Me.pnlWeb.Name = "pnlWeb"
        Me.pnlWeb.Size = New System.Drawing.Size(10, 10)
        Me.pnlWeb.TabIndex = 45
        Me.pnlWeb.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'tbWeb
        '
        Me.tbWeb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbWeb.Name = "tbWeb"
        '
        'pnlLoading
        '
        Me.pnlLoading.BackColor = System.Drawing.Color.White
        Me.pnlLoading.Controls.Add(Me.lblLoading)
        Me.pnlLoading.Controls.Add(Me.pbLoading)
        Me.pnlLoading.Location = New System.Drawing.Point(274, 334)
        Me.pnlLoading.Name = "pnlLoading"
        Me.pnlLoading.Size = New System.Drawing.Size(97, 19)
        Me.pnlLoading.TabIndex = 43
        Me.pnlLoading.Visible = False
        '
        'lblLoading
        '
        Me.lblLoading.Font = New System.Drawing.Font("Microsoft YaHei UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblLoading.Location = New System.Drawing.Point(34, 0)
        Me.lblLoading.Name = "lblLoading"
        Me.lblLoading.Size = New System.Drawing.Size(63, 19)
        Me.lblLoading.TabIndex = 5
        Me.lblLoading.Text = "加载中"
        Me.lblLoading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pbLoading
        '
        Me.pbLoading.ErrorImage = Nothing
        Me.pbLoading.Image = Global.AirClient.My.Resources.Resources.loading
        Me.pbLoading.InitialImage = Nothing
        Me.pbLoading.Location = New System.Drawing.Point(6, 1)
        Me.pbLoading.Name = "pbLoading"
        Me.pbLoading.Size = New System.Drawing.Size(16, 16)
        Me.pbLoading.TabIndex = 9
        Me.pbLoading.TabStop = False
        '
        'pnlFileEmpty
        '
        Me.pnlFileEmpty.Controls.Add(Me.lblNoMessage)
        Me.pnlFileEmpty.Controls.Add(Me.picNoMessage)
        Me.pnlFileEmpty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFileEmpty.Location = New System.Drawing.Point(0, 0)
        Me.pnlFileEmpty.Name = "pnlFileEmpty"
        Me.pnlFileEmpty.Size = New System.Drawing.Size(646, 625)
        Me.pnlFileEmpty.TabIndex = 0
        Me.pnlFileEmpty.Visible = False
        '
        'lblNoMessage
        '
        Me.lblNoMessage.AutoSize = True
        Me.lblNoMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoMessage.Font = New System.Drawing.Font("Microsoft YaHei UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.lblNoMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.lblNoMessage.Location = New System.Drawing.Point(76, 271)
        Me.lblNoMessage.Name = "lblNoMessage"
        Me.lblNoMessage.Size = New System.Drawing.Size(0, 22)
        Me.lblNoMessage.TabIndex = 0
        Me.lblNoMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picNoMessage
        '
        Me.picNoMessage.BackColor = System.Drawing.Color.Transparent
        Me.picNoMessage.Location = New System.Drawing.Point(188, 105)
        Me.picNoMessage.Name = "picNoMessage"
        Me.picNoMessage.Size = New System.Drawing.Size(300, 141)
        Me.picNoMessage.TabIndex = 13
        Me.picNoMessage.TabStop = False
        '
        'pnlSplit
        '
        Me.pnlSplit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pnlSplit.Location = New System.Drawing.Point(450, 130)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(24, 20)
        Me.pnlSplit.TabIndex = 3
        Me.pnlSplit.Visible = False
        '
        'UcGuidanceBindingDeviceFile
        '
        Me.UcGuidanceBindingDeviceFile.BackColor = System.Drawing.Color.White
        Me.UcGuidanceBindingDeviceFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDeviceFile.Location = New System.Drawing.Point(0, 0)
        Me.UcGuidanceBindingDeviceFile.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcGuidanceBindingDeviceFile.Name = "UcGuidanceBindingDeviceFile"
        Me.UcGuidanceBindingDeviceFile.Size = New System.Drawing.Size(646, 625)
        Me.UcGuidanceBindingDeviceFile.TabIndex = 69
        Me.UcGuidanceBindingDeviceFile.Visible = False
        '
        'UcGuidanceBindingDeviceSendByEmail
        '
        Me.UcGuidanceBindingDeviceSendByEmail.BackColor = System.Drawing.Color.White
        Me.UcGuidanceBindingDeviceSendByEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcGuidanceBindingDeviceSendByEmail.Location = New System.Drawing.Point(0, 0)
        Me.UcGuidanceBindingDeviceSendByEmail.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcGuidanceBindingDeviceSendByEmail.Name = "UcGuidanceBindingDeviceSendByEmail"
        Me.UcGuidanceBindingDeviceSendByEmail.Size = New System.Drawing.Size(646, 625)
        Me.UcGuidanceBindingDeviceSendByEmail.TabIndex = 68
        Me.UcGuidanceBindingDeviceSendByEmail.Visible = False
        '
        'tmrStart
        '
        Me.tmrStart.Interval = 5000
        '
        'pnlGuide
        '
        Me.pnlGuide.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlGuide.Controls.Add(Me.Label1)
        Me.pnlGuide.Location = New System.Drawing.Point(882, 14)
        Me.pnlGuide.Name = "pnlGuide"
        Me.pnlGuide.Size = New System.Drawing.Size(83, 78)
        Me.pnlGuide.TabIndex = 12
        Me.pnlGuide.Visible = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(1, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 73)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAirMirror
        '
        Me.btnAirMirror.Location = New System.Drawing.Point(10, 10)
        Me.btnAirMirror.Name = "btnAirMirror"
        Me.btnAirMirror.Size = New System.Drawing.Size(180, 32)
        Me.btnAirMirror.Text = "Device tools"
        Me.btnAirMirror.Dock = System.Windows.Forms.DockStyle.Top
        '
        'pnlTab
        '
        Me.pnlTab.Controls.Add(Me.pnlGuide)
        Me.pnlTab.Location = New System.Drawing.Point(33, 33)
        Me.pnlTab.Name = "pnlTab"
        Me.pnlTab.Size = New System.Drawing.Size(207, 92)
        Me.pnlTab.TabIndex = 0
        '
        'tmrNoDevice
        '
        Me.tmrNoDevice.Interval = 2000
        '
        'tlpLeft
        '
        Me.tlpLeft.ColumnCount = 2
        Me.tlpLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpLeft.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpLeft.Controls.Add(Me.pnlLeft, 1, 1)
        Me.tlpLeft.Controls.Add(Me.pnlDevices, 0, 1)
        Me.tlpLeft.Controls.Add(Me.pnlAdvertisement, 0, 0)
        Me.tlpLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpLeft.Location = New System.Drawing.Point(0, 33)
        Me.tlpLeft.Name = "tlpLeft"
        Me.tlpLeft.RowCount = 2
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.tlpLeft.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpLeft.Size = New System.Drawing.Size(1225, 693)
        Me.tlpLeft.TabIndex = 1
        '
        'pnlDevices
        '
        Me.pnlDevices.Controls.Add(Me.btnAirMirror)
        Me.pnlDevices.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlDevices.BackColor = System.Drawing.SystemColors.Control
        Me.pnlDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDevices.Location = New System.Drawing.Point(0, 35)
        Me.pnlDevices.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDevices.Name = "pnlDevices"
        Me.pnlDevices.Size = New System.Drawing.Size(579, 658)
        Me.pnlDevices.TabIndex = 0
        '
        'pnlAdvertisement
        '
        Me.pnlAdvertisement.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlAdvertisement.BackColor = System.Drawing.SystemColors.Control
        Me.pnlAdvertisement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdvertisement.Location = New System.Drawing.Point(0, 0)
        Me.pnlAdvertisement.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlAdvertisement.Name = "pnlAdvertisement"
        Me.pnlAdvertisement.Size = New System.Drawing.Size(579, 35)
        Me.pnlAdvertisement.TabIndex = 0
        '
        'btnFace
        '
        Me.btnFace.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnFace.Enabled = False
        Me.btnFace.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnFace.FlatAppearance.BorderSize = 0
        Me.btnFace.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.btnFace.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.btnFace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFace.Font = New System.Drawing.Font("Microsoft YaHei UI", 10.0!)
        Me.btnFace.ForeColor = System.Drawing.Color.FromArgb(CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer), CType(CType(72, Byte), Integer))
        Me.btnFace.Image = Global.AirClient.My.Resources.Resources.facedetect
        Me.btnFace.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFace.Location = New System.Drawing.Point(284, 0)
        Me.btnFace.Name = "btnFace"
        Me.btnFace.Size = New System.Drawing.Size(68, 33)
        Me.btnFace.TabIndex = 25
        Me.btnFace.Text = "人脸检测"
        Me.btnFace.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFace.UseVisualStyleBackColor = True
        '
        'frmAirMirrorHome
        '
        Me.ClientSize = New System.Drawing.Size(1225, 726)
        Me.Controls.Add(Me.tlpLeft)
        Me.Controls.Add(Me.pnlTab)
        Me.MinimumSize = New System.Drawing.Size(800, 600)
        Me.Name = "frmAirMirrorHome"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 33)
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Controls.SetChildIndex(Me.pnlTab, 0)
        Me.Controls.SetChildIndex(Me.tlpLeft, 0)
        Me.pnlControl.ResumeLayout(False)
        Me.tlpMain.ResumeLayout(False)
        Me.pnlContainer.ResumeLayout(False)
        Me.munSearch.ResumeLayout(False)
        Me.munExport.ResumeLayout(False)
        Me.pnlSendMessage.ResumeLayout(False)
        Me.pnlLeft.ResumeLayout(False)
        CType(Me.picCloseiCloud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCloud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStep3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDelete.ResumeLayout(False)
        Me.pnlDelete.PerformLayout()
        Me.pnlDatagridview.ResumeLayout(False)
        CType(Me.picWebLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLoading.ResumeLayout(False)
        CType(Me.pbLoading, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFileEmpty.ResumeLayout(False)
        Me.pnlFileEmpty.PerformLayout()
        CType(Me.picNoMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGuide.ResumeLayout(False)
        Me.pnlTab.ResumeLayout(False)
        Me.tlpLeft.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' The five action buttons are docked Left and all start disabled, so their order in
    ''' pnlControl.Controls decides where they sit.
    ''' </summary>
    Friend WithEvents pnlControl As tbPanel
    ''' <summary>
    ''' Each of these four buttons is 60 px wide and btnFace is 68 px. All are 33 px tall, which
    ''' matches the height of pnlControl.
    ''' </summary>
    Friend WithEvents btnExport As tbButton
    Friend WithEvents btnSave As tbButton
    Friend WithEvents btnDelete As tbButton
    Friend WithEvents btnImport As tbButton
    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents pnlContainer As tbPanel
    ''' <summary>
    ''' Right-clicking the box opens munSearch to pick the search mode.
    ''' </summary>
    Friend WithEvents txtSearchFile As tbSearch
    Friend WithEvents munSearch As tbContextMenuStrip
    ''' <summary>
    ''' All three search modes carry Tag "SearchMode" and CheckOnClick, and only the current-group
    ''' item starts checked. CheckOnClick alone does not uncheck the others, so several can end up
    ''' checked at once.
    ''' </summary>
    Friend WithEvents tsmiSearchCurrentGroup As ToolStripMenuItem
    Friend WithEvents tsmiSearchAll As ToolStripMenuItem
    Friend WithEvents tsmiSearchContact As ToolStripMenuItem
    Friend WithEvents munExport As tbContextMenuStrip
    Friend WithEvents tsmiExportToTxt As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcel As ToolStripMenuItem
    ''' <summary>
    ''' Every Selected/All sub-item of the export menu starts hidden, so the Text and Excel entries
    ''' show no choices until code makes these visible.
    ''' </summary>
    Friend WithEvents tsmiExportToTxtSelected As ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtAll As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelSelected As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelAll As ToolStripMenuItem
    ''' <summary>
    ''' Starts hidden and is anchored only to the bottom.
    ''' </summary>
    Friend WithEvents pnlSendMessage As tbPanel
    Friend WithEvents lblSendMessageStatus As tbLabel
    Friend WithEvents btnSend As tbButton
    Friend WithEvents btnRefresh As tbButton
    ''' <summary>
    ''' This declaration shadows the base page's lblTitle. Code in this class reaches this label,
    ''' which sits inside the hidden pnlSendMessage, and not the label declared in the base page.
    ''' </summary>
    Friend WithEvents lblTitle As tbLabel
    ''' <summary>
    ''' pnlCloseiCloud, pnlDelete, pnlDatagridview and both guidance controls are docked Fill over
    ''' the same area. Which one is seen depends on the Visible flags and z-order.
    ''' </summary>
    Friend WithEvents pnlLeft As tbPanel
    Friend WithEvents rtxtSMSMessage As tbRichTextBoxMenu
    Friend WithEvents pnlGroups As Panel
    Friend WithEvents pnlCloseiCloud As tbPanel
    Friend WithEvents lblStep4 As Label
    Friend WithEvents lblStep3 As Label
    Friend WithEvents lblStep2 As Label
    Friend WithEvents lblStep1 As Label
    Friend WithEvents lblTurnOffiCloud As Label
    Friend WithEvents picCloseiCloud As PictureBox
    Friend WithEvents picStep As PictureBox
    Friend WithEvents lbliCloudDescriprion As Label
    Friend WithEvents picCloud As PictureBox
    Friend WithEvents picStep4 As tbPictureBox
    Friend WithEvents picStep1 As tbPictureBox
    Friend WithEvents picStep2 As tbPictureBox
    Friend WithEvents picStep3 As tbPictureBox
    Friend WithEvents pnlDelete As tbPanel
    Friend WithEvents lblDeleteInfo As LinkLabel
    ''' <summary>
    ''' SwitchView makes this visible only for the SingleDevice and MoreDevices views and hides it
    ''' for every other view.
    ''' </summary>
    Friend WithEvents pnlDatagridview As Panel
    Friend WithEvents picWebLoading As PictureBox
    Friend WithEvents pnlWeb As tbPanel
    ''' <summary>
    ''' Docked Fill inside pnlWeb, which in turn fills pnlDatagridview, so the browser takes the
    ''' whole panel when that panel is shown.
    ''' </summary>
    Friend WithEvents tbWeb As tbWebBrowserEx
    Friend WithEvents pnlLoading As Panel
    Friend WithEvents lblLoading As Label
    Friend WithEvents pbLoading As PictureBox
    ''' <summary>
    ''' Starts hidden, and lblNoMessage has no text yet, so the empty view shows nothing until code
    ''' fills it.
    ''' </summary>
    Friend WithEvents pnlFileEmpty As tbPanel
    Friend WithEvents lblNoMessage As Label
    Friend WithEvents picNoMessage As PictureBox
    Friend WithEvents pnlSplit As Panel
    ''' <summary>
    ''' SwitchView shows this guidance only in the NoDevice view, which is also the view chosen for
    ''' SingleDevice when no phone is set.
    ''' </summary>
    Friend WithEvents UcGuidanceBindingDeviceFile As ucGuidanceBindingDevice
    Friend WithEvents UcGuidanceBindingDeviceSendByEmail As ucGuidanceBindingDevice
    ''' <summary>
    ''' Interval is 5000 ms, and the timer is left disabled, so it ticks only after code enables it.
    ''' </summary>
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents pnlGuide As tbPanel
    Friend WithEvents Label1 As tbLabel
    ''' <summary>
    ''' This and tlpLeft are the only controls added directly to the form. SetChildIndex moves each
    ''' in turn to the front, which leaves tlpLeft frontmost.
    ''' </summary>
    Friend WithEvents pnlTab As tbPanel
    ''' <summary>
    ''' Interval is 2000 ms, and it is also left disabled here.
    ''' </summary>
    Friend WithEvents tmrNoDevice As System.Windows.Forms.Timer
    ''' <summary>
    ''' Row 0 is fixed at 35 px for the advert strip, and row 1 takes the rest. Devices sit in
    ''' column 0 and pnlLeft in column 1.
    ''' </summary>
    Friend WithEvents tlpLeft As TableLayoutPanel
    ''' <summary>
    ''' Holds btnAirMirror docked Top. InitControls adds the device list docked Fill and brings it
    ''' to the front, so it is docked last and fills the space below the button.
    ''' </summary>
    Friend WithEvents pnlDevices As tbPanel
    ''' <summary>
    ''' Sits in the 35 px row 0 of tlpLeft. InitControls hides it when the ad service returns no
    ''' ads.
    ''' </summary>
    Friend WithEvents pnlAdvertisement As tbPanel
    Friend WithEvents btnFace As tbButton
    ''' <summary>
    ''' Docked to the top of pnlDevices. Its click handler calls ShowAirMirror.
    ''' </summary>
    Friend WithEvents btnAirMirror As tbButton
End Class
