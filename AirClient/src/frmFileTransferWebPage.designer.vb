<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileTransferWebPage
    Inherits frmAirBase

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
    End Sub

    Friend WithEvents pnlControl As quameVik.Components.tbPanel
    Friend WithEvents btnExport As quameVik.Components.tbButton
    Friend WithEvents btnSave As quameVik.Components.tbButton
    Friend WithEvents btnDelete As quameVik.Components.tbButton
    Friend WithEvents btnImport As quameVik.Components.tbButton
    Friend WithEvents tlpMain As TableLayoutPanel
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents txtSearchFile As quameVik.Components.tbSearch
    Friend WithEvents munSearch As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiSearchCurrentGroup As ToolStripMenuItem
    Friend WithEvents tsmiSearchAll As ToolStripMenuItem
    Friend WithEvents tsmiSearchContact As ToolStripMenuItem
    Friend WithEvents munExport As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiExportToTxt As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcel As ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtSelected As ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtAll As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelSelected As ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelAll As ToolStripMenuItem
    Friend WithEvents pnlSendMessage As quameVik.Components.tbPanel
    Friend WithEvents lblSendMessageStatus As quameVik.Components.tbLabel
    Friend WithEvents btnSend As quameVik.Components.tbButton
    Friend WithEvents btnRefresh As quameVik.Components.tbButton
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents pnlLeft As quameVik.Components.tbPanel
    Friend WithEvents rtxtSMSMessage As tbRichTextBoxMenu
    Friend WithEvents btnFace As quameVik.Components.tbButton
    Friend WithEvents pnlGroups As Panel
    Friend WithEvents pnlCloseiCloud As quameVik.Components.tbPanel
    Friend WithEvents lblStep4 As Label
    Friend WithEvents lblStep3 As Label
    Friend WithEvents lblStep2 As Label
    Friend WithEvents lblStep1 As Label
    Friend WithEvents lblTurnOffiCloud As Label
    Friend WithEvents picCloseiCloud As PictureBox
    Friend WithEvents picStep As PictureBox
    Friend WithEvents lbliCloudDescriprion As Label
    Friend WithEvents picCloud As PictureBox
    Friend WithEvents picStep4 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep1 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep2 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep3 As quameVik.Components.tbPictureBox
    Friend WithEvents pnlDelete As quameVik.Components.tbPanel
    Friend WithEvents lblDeleteInfo As LinkLabel
    Friend WithEvents pnlDatagridview As Panel
    Friend WithEvents picWebLoading As PictureBox
    Friend WithEvents pnlWeb As quameVik.Components.tbPanel
    Friend WithEvents pnlLoading As Panel
    Friend WithEvents lblLoading As Label
    Friend WithEvents pbLoading As PictureBox
    Friend WithEvents pnlFileEmpty As quameVik.Components.tbPanel
    Friend WithEvents lblNoMessage As Label
    Friend WithEvents picNoMessage As PictureBox
    Friend WithEvents pnlSplit As Panel
    Friend WithEvents UcGuidanceBindingDeviceFile As ucGuidanceBindingDevice
    Friend WithEvents UcGuidanceBindingDeviceSendByEmail As ucGuidanceBindingDevice
    Friend WithEvents tmrStart As Timer
    Friend WithEvents pnlGuide As quameVik.Components.tbPanel
    Friend WithEvents Label1 As quameVik.Components.tbLabel
    Friend WithEvents pnlTab As quameVik.Components.tbPanel
    Friend WithEvents tmrNoDevice As Timer
    Friend WithEvents munEnter As quameVik.Components.tbContextMenuStrip
    Friend WithEvents lblSendHotkey As quameVik.Components.tbLabel

    Private mAndroidSMS As quameVik.Android.IAndroidSMS
    Private mStrDBFilePath As String
    Private mListContracts As List(Of quameVik.CoreFoundation.Contact)
    Private mCurrentGroup As DataGridViewRow
    Private mThrExport As System.Threading.Thread
    Private mTasks As Dictionary(Of String, String)
    Private mTaskPaths As Dictionary(Of String, quameVik.CoreFoundation.MultiThreadDownloadItemInfo)
    Private mPathHtml As String
    Private mstrIconPath As String
    Private mblnLoadFirst As Boolean
    Private mBkgLoadGroups As System.ComponentModel.BackgroundWorker
    Private mBkgRefreshGroups As System.ComponentModel.BackgroundWorker
    Private mBkgSearch As System.ComponentModel.BackgroundWorker
    Private mThreadLoadMessage As System.Threading.Thread
    Private mDeviceControl As AirDeviceControl
    Private mDownManager As quameVik.CoreFoundation.MultiThreadDownload
    Private frmDragDrop As quameVik.Components.tbBaseGuiForm
    Protected mContactDB As quameVik.Android.AirdroidContact
    Private mInserting As Boolean
    Private mIsSeaching As Boolean
    Private mDeleting As Boolean
    Private mIsRefreshing As Boolean
    Private mDeletingItems As quameVik.CoreFoundation.JsonArray
    Private mIgnoreFileNames As Dictionary(Of String, String)
    Private mCurrentTasks As List(Of quameVik.CoreFoundation.MultiThreadDownloadItemInfo)
    Private mCurrentTaskStart As Integer
    Private mHasDeviceLoaded As Dictionary(Of String, Boolean)
    Private mHasWebLoaded As Dictionary(Of String, Boolean)
    Private mCloudDownloadItem As Dictionary(Of String, quameVik.CoreFoundation.MultiThreadDownloadItem)
    Private mTaskCount As Dictionary(Of String, Integer)
    Private pnlDragDrop As TransparentPanel
    Private mDeviceAndTasks As Dictionary(Of String, List(Of quameVik.CoreFoundation.MultiThreadDownloadItemInfo))
    Private mDeviceAndTasksStart As Dictionary(Of String, Integer)
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mPassTime As Long
    Public mCurrentView As ViewStyle
    Private mSend As frmSendFileByEmail
    Private mHomePage As frmHomepage
    Private mNearby As frmNearbyDeviceListview
    Private mFriends As frmDeviceListViewBase
    Private mSystemNotification As frmSystemNotify
    Private mAirMirrorGuide As frmAirMirrorGuide
    Private mTabs As Dictionary(Of String, frmAirTabControl)
    Private mHasShowUpdate As Boolean
    Private mHasShowAirCloud As Dictionary(Of String, Boolean)
    Private mHasShownFileManagement As Dictionary(Of String, Boolean)
    Private mHasClose As Boolean
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer
End Class
