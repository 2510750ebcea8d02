' Declares the designer half of a form derived from frmAirBase: the WithEvents control fields, the
' instance and shared state the class works with, disposal of the designer container, and a shared
' constructor that sets up the static collections and flags. InitializeComponent is empty, so this
' half creates, sizes and places none of the controls, and each control field stays Nothing until
' something assigns it. Shared fields are common to every open instance of the form, while
' instance fields belong to one window.
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports System.Drawing.Imaging
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmBusinessSOSChat
    Inherits frmAirBase

    ''' <summary>
    ''' The attribute makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects are
            ' left alone. components is never assigned here, so it stays Nothing unless set
            ' elsewhere.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base cleanup runs last, after this form has released what it owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()

    End Sub

    ''' <summary>
    ''' With WithEvents, assigning a new control to a field moves any Handles-clause handlers to the
    ''' new object. Friend lets any code in the same assembly reach the control.
    ''' </summary>
    Friend WithEvents pnlControl As quameVik.Components.tbPanel
    Friend WithEvents btnExport As quameVik.Components.tbButton
    Friend WithEvents btnSave As quameVik.Components.tbButton
    Friend WithEvents btnDelete As quameVik.Components.tbButton
    Friend WithEvents btnImport As quameVik.Components.tbButton
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlContainer As quameVik.Components.tbPanel
    Friend WithEvents txtSearchFile As quameVik.Components.tbSearch
    Friend WithEvents munSearch As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiSearchCurrentGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents munExport As quameVik.Components.tbContextMenuStrip
    Friend WithEvents tsmiExportToTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSendMessage As quameVik.Components.tbPanel
    Friend WithEvents lblSendMessageStatus As quameVik.Components.tbLabel
    Friend WithEvents lblTitle As quameVik.Components.tbLabel
    Friend WithEvents pnlLeft As quameVik.Components.tbPanel
    Friend WithEvents rtxtSMSMessage As tbRichTextBoxMenu
    Friend WithEvents pnlGroups As System.Windows.Forms.Panel
    Friend WithEvents pnlCloseiCloud As quameVik.Components.tbPanel
    Friend WithEvents lblStep4 As System.Windows.Forms.Label
    Friend WithEvents lblStep3 As System.Windows.Forms.Label
    Friend WithEvents lblStep2 As System.Windows.Forms.Label
    Friend WithEvents lblStep1 As System.Windows.Forms.Label
    Friend WithEvents lblTurnOffiCloud As System.Windows.Forms.Label
    Friend WithEvents picCloseiCloud As System.Windows.Forms.PictureBox
    Friend WithEvents picStep As System.Windows.Forms.PictureBox
    Friend WithEvents lbliCloudDescriprion As System.Windows.Forms.Label
    Friend WithEvents picCloud As System.Windows.Forms.PictureBox
    Friend WithEvents picStep4 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep1 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep2 As quameVik.Components.tbPictureBox
    Friend WithEvents picStep3 As quameVik.Components.tbPictureBox
    Friend WithEvents pnlDelete As quameVik.Components.tbPanel
    Friend WithEvents lblDeleteInfo As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlDatagridview As System.Windows.Forms.Panel
    Friend WithEvents picWebLoading As System.Windows.Forms.PictureBox
    Friend WithEvents pnlWeb As quameVik.Components.tbPanel
    Friend WithEvents pnlLoading As System.Windows.Forms.Panel
    Friend WithEvents lblLoading As System.Windows.Forms.Label
    Friend WithEvents pbLoading As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly.
    ''' </summary>
    Friend WithEvents tmrStart As System.Windows.Forms.Timer
    Friend WithEvents pnlGuide As quameVik.Components.tbPanel
    Friend WithEvents pnlTab As quameVik.Components.tbPanel
    Friend WithEvents tmrNoDevice As System.Windows.Forms.Timer
    Friend WithEvents tlpWeb As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlVoip As quameVik.Components.tbPanel
    Friend WithEvents picVoip As System.Windows.Forms.PictureBox
    Friend WithEvents lblVoipStatus As quameVik.Components.tbLabel
    ''' <summary>
    ''' Unlike the other timers, System.Timers.Timer raises Elapsed on a thread-pool thread unless
    ''' SynchronizingObject is set. A handler that updates controls must marshal the update to the
    ''' UI thread.
    ''' </summary>
    Friend WithEvents tmrVoIP As System.Timers.Timer
    Friend WithEvents tmrCallingVoip As System.Windows.Forms.Timer
    Friend WithEvents tmrAddVoice As System.Windows.Forms.Timer
    Friend WithEvents tmrPlayVoice As System.Windows.Forms.Timer
    Friend WithEvents lblEnterTip As quameVik.Components.tbLabel
    Friend WithEvents btnSend As quameVik.Components.tbButton

    ''' <summary>
    ''' Instance fields start as Nothing, False or zero. Nothing in this half assigns them.
    ''' </summary>
    Private mAndroidSMS As IAndroidSMS
    Private mStrDBFilePath As String
    Private mListContracts As List(Of quameVik.CoreFoundation.Contact)
    Private mCurrentGroup As DataGridViewRow
    Private mThrExport As Threading.Thread
    Private mTasks As Dictionary(Of String, String)
    Private mTaskPaths As Dictionary(Of String, MultiThreadDownloadItemInfo)
    Private wbFileTransfer As quameVik_CefSharp.WinForms.BrowserTabUserControl
    Private mPathHtml, mstrIconPath As String
    Private mblnLoadFirst As Boolean
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a thread-pool thread and raises RunWorkerCompleted on the
    ''' context that started it.
    ''' </summary>
    Private mBkgLoadGroups As System.ComponentModel.BackgroundWorker
    Private mBkgRefreshGroups As System.ComponentModel.BackgroundWorker
    Private mBkgSearch As System.ComponentModel.BackgroundWorker
    Private mThreadLoadMessage As Threading.Thread
    Private mDeviceControl As AirDeviceControl
    Private mDownManager As MultiThreadDownload
    Private frmDragDrop As tbBaseGuiForm

    Protected mContactDB As AirdroidContact
    ''' <summary>
    ''' These Boolean flags start as False for each new window.
    ''' </summary>
    Private mInserting As Boolean
    Private mIsSeaching As Boolean
    Private mDeleting As Boolean
    Private mIsRefreshing As Boolean
    Private mDeletingItems As JsonArray
    Private mIgnoreFileNames As Dictionary(Of String, String)
    Private mCurrentTasks As List(Of MultiThreadDownloadItemInfo)
    Private mCurrentTaskStart As Integer
    ''' <summary>
    ''' String-keyed dictionaries are case-sensitive under the default comparer, so two keys
    ''' differing only in case are separate entries.
    ''' </summary>
    Private mDeviceWebs As Dictionary(Of String, quameVik_CefSharp.WinForms.BrowserTabUserControl)
    Private mHasDeviceLoaded As Dictionary(Of String, Boolean)
    Private mHasWebLoaded As Dictionary(Of String, Boolean)
    Private mCloudDownloadItem As Dictionary(Of String, MultiThreadDownloadItem)
    Private mTaskCount As Dictionary(Of String, Integer)
    Private pnlDragDrop As TransparentPanel

    Private mDeviceAndTasks As Dictionary(Of String, List(Of MultiThreadDownloadItemInfo))
    Private mDeviceAndTasksStart As Dictionary(Of String, Integer)
    Public mCurrentView As ViewStyle
    Private mTabs As Dictionary(Of String, frmAirTabControl)
    Private mPassTime As Long
    Private mVoIPDuration As Long
    Private mRecordingVoice As ucRecordingVoice
    Private mLastAddTaskTimeStamp As Long
    Private mSOSParent As Form

    Private mHasShowUpdate As Boolean
    ''' <summary>
    ''' Shared state lives once per process and outlives any single form, so a value set by one
    ''' window is seen by the next.
    ''' </summary>
    Private Shared mIsRecording As Boolean
    Private Shared mVoIPDeviceID As String
    Private Shared mHasShownVoiceTip As Boolean

    Private mVoiceStartTime As Integer
    Private mRecordingFileName As String
    Private mHasShowAirCloud As Dictionary(Of String, Boolean)
    Private mHasShownFileManagement As Dictionary(Of String, Boolean)
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer

    Private mVoIPCallExpire As Integer
    Private mVoIPCallTime As Integer
    Private mPlayingVoice As String

    ''' <summary>
    ''' Queue gives first-in, first-out order for the items waiting in it.
    ''' </summary>
    Private Shared mPlayingVoiceList As Queue(Of MultiThreadDownloadItemInfo)
    Private Shared mPlayingVoiceThread As Threading.Thread
    ''' <summary>
    ''' Keys use AirDevice equality, which means reference equality unless the type overrides Equals
    ''' and GetHashCode.
    ''' </summary>
    Private Shared mVoiceToPlayList As Dictionary(Of AirDevice, List(Of String))

    ''' <summary>
    ''' Handlers on a Shared event stay attached after a form closes, and a handler that refers to a
    ''' form instance keeps that instance alive until it is removed.
    ''' </summary>
    Shared Event OnAutoPlayStarted As EventHandler(Of MultiThreadDownloadEventArgs)
    Shared Event OnAutoPlayEnded As EventHandler(Of MultiThreadDownloadEventArgs)
    ''' <summary>
    ''' Not set by the shared constructor, so it is Nothing until assigned.
    ''' </summary>
    Shared mCurrentAutoPlayingVoice As MultiThreadDownloadItemInfo
    Shared mIsAutoPlaying As Boolean
    Private mHasDisconnected As Boolean

    ''' <summary>
    ''' The shared constructor runs once, before the first instance is built or the first shared
    ''' member is used. It creates the queue and dictionary, so later code can add to them without a
    ''' null check. mPlayingVoiceThread and mCurrentAutoPlayingVoice are left as Nothing.
    ''' </summary>
    Shared Sub New()

        mIsRecording = False
        mVoiceToPlayList = New Dictionary(Of AirDevice, List(Of String))
        ' Using String.Empty instead of Nothing lets comparisons and Length checks on this ID run
        ' without a null check.
        mVoIPDeviceID = String.Empty
        mHasShownVoiceTip = False
        mPlayingVoiceList = New Queue(Of MultiThreadDownloadItemInfo)
        mIsAutoPlaying = False
    End Sub

End Class
