' Declares the controls and the per-instance state of a partial form class derived from
' frmAirBase. The designer-generated WithEvents fields hold the layout, context menus, status
' panels and input box, and the plain fields hold counters, flags and per-key dictionaries. All of
' them start at their type defaults, so Nothing for objects and False or 0 for values, until some
' code assigns them. No field here has an initializer.
Imports System.Threading
Imports quameVik.Components
Imports quameVik.Android
Imports System.Web
Imports quameVik.CoreFoundation
Imports quameVik.Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmAndroidSMS
    Inherits frmAirBase

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events. Assigning a new object to
    ''' one of these fields moves those handlers onto that object.
    ''' </summary>
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlContainer As Components.tbPanel
    Friend WithEvents munSearch As Components.tbContextMenuStrip
    Friend WithEvents tsmiSearchCurrentGroup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents munExport As Components.tbContextMenuStrip
    Friend WithEvents tsmiExportToTxt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToTxtAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelSelected As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiExportToExcelAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlSendMessage As Components.tbPanel
    Friend WithEvents rtxtSMSMessage As tbRichTextBoxMenu
    Friend WithEvents pnlGroups As System.Windows.Forms.Panel
    Friend WithEvents pnlNewMessage As Components.tbPanel
    Friend WithEvents btnOk As Components.tbButton
    Friend WithEvents picStep4 As Components.tbPictureBox
    Friend WithEvents picStep1 As Components.tbPictureBox
    Friend WithEvents btnNewMessage As Components.tbButton
    Friend WithEvents pnlShowAllDevice As Components.tbPanel
    Friend WithEvents pnlHasRowLoading As System.Windows.Forms.Panel
    Friend WithEvents lblHasRowLoading As System.Windows.Forms.Label
    Friend WithEvents picHasRowLoading As PictureBox
    Friend WithEvents pnlFileEmpty As Components.tbPanel
    Friend WithEvents lblNoMessage As Label
    Friend WithEvents picNoMessage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoCallLog As System.Windows.Forms.Panel
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel
    Friend WithEvents pnlDevice As System.Windows.Forms.Panel
    Friend WithEvents pnlDeviceUpdate As System.Windows.Forms.Panel
    Friend WithEvents pnlNoPermission As System.Windows.Forms.Panel
    Friend WithEvents lblNoPermission As tbMultilineLable
    Friend WithEvents picNoPermission As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoRow As tbMultilineLable
    Friend WithEvents picNoSMS As System.Windows.Forms.PictureBox
    Friend WithEvents picLoading As Components.tbPictureBox
    Friend WithEvents pnlDelete As Components.tbPanel
    Friend WithEvents Label1 As Components.tbLabel
    Friend WithEvents UcGuidanceBindingDevice1 As ucGuidanceBindingDevice
    Friend WithEvents pnlPushTitle As Components.tbPanel
    Friend WithEvents tlpTitle As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblTextLenght As System.Windows.Forms.Label
    Friend WithEvents pnlDgv As System.Windows.Forms.Panel
    Friend WithEvents txtSearchSMS As Components.tbSearch
    Friend WithEvents picSearchSMSLoading As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoSearchSMS As System.Windows.Forms.Panel
    Friend WithEvents lblNoSearchSMS As tbMultilineLable
    Friend WithEvents picNoSearchSMS As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSearchFailure As System.Windows.Forms.Panel
    Friend WithEvents lblSearchFailure As tbMultilineLable
    Friend WithEvents picSearchFailure As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLoadingFail As System.Windows.Forms.Panel
    Friend WithEvents lblLoadingFailure As tbMultilineLable
    Friend WithEvents picLoadingFailure As System.Windows.Forms.PictureBox
    Friend WithEvents pnlTextSearch As Components.tbPanel
    Friend WithEvents munEnter As Components.tbContextMenuStrip
    Friend WithEvents lblSendHotkey As Components.tbLabel

    ''' <summary>
    ''' A Shared field has one slot for the whole type, not one per form. Assigning it from a second
    ''' instance replaces the first for every reader.
    ''' </summary>
    Public Shared Instance As frmAndroidSMS

    Private mCurrentGroup As AirDataGridViewRow
    Private mHasShownNoPermssion As Boolean

    Private mCurrentSMSGroup As AirSMSGroup
    ''' <summary>
    ''' These are Public, so code outside the class can replace these controllers. Anything that
    ''' caches the old object will not see the swap.
    ''' </summary>
    Public mSgcSMSGroupControl As SMSGroupControl
    Public mSmcSMSMessageControl As SMSMessageControl

    Private mIsAddRow As Boolean
    Private mblnLoadFirst As Boolean  '是否是第一次加载
    Private mDeviceControl As AirDeviceControl

    Private mViewStyleNow As ViewStyle

    ''' <summary>
    ''' Protected makes this contact store visible to classes derived from this form.
    ''' </summary>
    Protected mContactDB As AirdroidContact

    Private mIsAddSMSGroup As Boolean
    Private mIsMoveSMSGroup As Boolean
    Private mIsRemoveSMSGroup As Boolean

    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mPhoneDataAuth As frmPhoneDataAuth
    Private mRemotePhoneDataAuth As frmPhoneDataAuth
    Private mConnectFailed As frmConnectFailedGuide

    ''' <summary>
    ''' Each key holds one Boolean. Reading a missing key through the indexer throws
    ''' KeyNotFoundException, so check it with ContainsKey or TryGetValue first.
    ''' </summary>
    Private mDeviceLoadingState As Dictionary(Of String, Boolean)
    Private mHasLoaded As Dictionary(Of String, Boolean)

    Private mTitle As AirModelTitle
    Private mPushTitle As frmPushReconnectTitle

    Private mTitleHeight As Integer
    Private mstrIconPath As String


#Region "启动检测手机是否连接提示"
    Private mNotSupportedDevice As ucNotSupportDevice
    Private mNoDevice As ucNoBindingDevice
#End Region


#Region "短信删除"
    ''' <summary>
    ''' Dim at class level declares a Private field, the same access as the fields around it.
    ''' </summary>
    Dim jaSelectDeleteSMS As JsonArray

    Private mMessageControl As MessageControl

    Private blnIsSearch As Boolean
    ''' <summary>
    ''' Dictionary does not synchronize access. Code that reads or writes this thread table from
    ''' more than one thread needs its own locking.
    ''' </summary>
    Private dicSearchSMSDeviceThread As Dictionary(Of String, Thread)

    Private blnClearSearchDgv As Boolean

#End Region

#Region "短信搜索"

    ''' <summary>
    ''' These threads are keyed by string, so each key can hold one search thread at a time. Adding
    ''' an existing key throws, while assigning through the indexer overwrites the entry.
    ''' </summary>
    Private mDicSearchSMSThread As Dictionary(Of String, Thread)
    ''' <summary>
    ''' Int64 gives a 64-bit value that starts at 0.
    ''' </summary>
    Private mShowSearchSId As Int64

#End Region

#Region "删除短信的时候用于缓存，要删除的短信"
    Private mDicDeleteSMSThread As Dictionary(Of String, Thread)
    ''' <summary>
    ''' Each key maps to its own FIFO queue of Object arrays. Items come out in the order they were
    ''' enqueued, and the array layout is not fixed by its type.
    ''' </summary>
    Private mDicDeleteSMSQueue As Dictionary(Of String, Queue(Of Object()))

    Private mDicDeleteSMSGroupThread As Dictionary(Of String, Thread)
    ''' <summary>
    ''' This dictionary pairs key for key with the thread table above it. Each key has one thread
    ''' entry and one queue of Object arrays.
    ''' </summary>
    Private mDicDeleteSMSGroupQueue As Dictionary(Of String, Queue(Of Object()))

#End Region

    Private mDicSendSMSThread As Dictionary(Of String, Thread)

    ''' <summary>
    ''' This dictionary starts as Nothing, like the other dictionaries here. Code must create it
    ''' before it adds or reads entries.
    ''' </summary>
    Private dicToEndDevice As Dictionary(Of String, Boolean)

#Region "跳转联系人时候，要求选择短信号码"

    Private mNeedSelectPhone As String

#End Region

#Region "Emoji"
    ''' <summary>
    ''' These limits are ordinary fields rather than Const. They stay 0 until assigned, so a length
    ''' check against them done before that would compare with zero.
    ''' </summary>
    Private MAX_WORD_COUNT As Integer
    Private MAX_WIDECHAR_COUNT As Integer
#End Region

#Region "窗体移动"

    ''' <summary>
    ''' Drawing.Point is a value type, so assigning it copies X and Y. mMouseDown starts False.
    ''' </summary>
    Private mMousePoint As Drawing.Point
    Private mMouseDown As Boolean

    ''' <summary>
    ''' These three widths are separate Integer fields that all start at 0. A clamp that uses them
    ''' before they are set has a zero range.
    ''' </summary>
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer

#End Region

End Class
