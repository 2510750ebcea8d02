' Accepts files dragged onto a floating device window and tracks files downloaded from a device
' into the PC download folder. Dropped folders go to a directory upload task, and dropped files
' are raised through FilterEditor for a listener to send. Incoming transfer requests become items
' on a shared download manager. Its Adding event records each item by key in mTaskPaths, which the
' progress and completion handlers look up by event ID. Cancelled tasks are remembered by task
' GUID.
Imports quameVik.Android
Imports quameVik.Device
Imports quameVik.FileTransfer
Imports quameVik.CoreFoundation
Imports System.IO
Imports System.Threading

Public Class frmFloatingNearbyDevice : Inherits frmAirBase
    Private mDeviceControl As AirDeviceControl '设备的控件对象
    Private mDownManager As MultiThreadDownload '下载管理器
    Private mTaskPaths As Dictionary(Of String, MultiThreadDownloadItemInfo) '保存下载出去文件的目链接录
    Private mHasCancelTasks As Dictionary(Of String, String) '已经取消的任务
    Private mCtrlSplash As tbSplash 'the layer shown while files are dragged over

    ''' <summary>Files were dropped to be sent (to dev; blnIsFolder: they are folders).</summary>
    Public Event FilterEditor(files As String(), dev As AirDevice, blnIsFolder As Boolean)

    Public Sub New(ByVal socket As AirSocket)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        mSocket = socket
        ' The manager is built only after InitializeComponent, so its handlers can reach the
        ' form's controls.
        InitDownloadManager()
    End Sub

    '初始化时调用的初始化控件
    Protected Overrides Sub InitControls()
        mCtrlSplash = tbSplash
        mTaskPaths = New Dictionary(Of String, MultiThreadDownloadItemInfo)
        mHasCancelTasks = New Dictionary(Of String, String)
    End Sub

    '初始化下载管理器
    Private Sub InitDownloadManager()
        mDownManager = MultiThreadDownloadHelper.DefaultManager(Of MultiThreadDownload)(2)
        ' Adding fills mTaskPaths; the other handlers only read it.
        AddHandler mDownManager.Adding, AddressOf OnTaskAdd
        AddHandler mDownManager.Downloading, AddressOf OnDownloading
        AddHandler mDownManager.Downloaded, AddressOf OnDownloaded
        AddHandler mDownManager.Cancelling, AddressOf OnCancel
    End Sub

    Private Sub dgvDevice_DragEnter(sender As Object, e As DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
            ' ShowDrag is paired with ClearDrag in DragLeave, so the layer is cleared when the
            ' drag leaves.
            tbSplash.ShowDrag()
        End If
    End Sub

    Private Sub dgvDevice_DragDrop(sender As Object, e As DragEventArgs)
        Dim data = e.Data.GetData(DataFormats.FileDrop)
        If data Is Nothing Then Return
        If TypeOf data Is String() Then
            ' Only the first path decides the route. Dropping folder A and then b.txt sends both
            ' paths to DirectoryUploadTask.
            Dim info = New FileInfo(data(0))
            If (info.Attributes And FileAttributes.Directory) = FileAttributes.Directory Then
                DirectoryUploadTask.Start(data)
            Else
                ' No target device is given here, so the FilterEditor listener must choose one.
                RaiseFilterEditorEvent(data, Nothing, False)
            End If
        End If
    End Sub

    Private Sub dgvDevice_DragLeave(sender As Object, e As EventArgs)
        tbSplash.ClearDrag()
    End Sub

    '提醒用户不能通过相册发送文件,需要通过文件管理
    Protected Sub ShowGoUnlock(ByVal strText As String, ByVal dev As AirDevice, ByVal blnIsFolder As Boolean)
        ShowMessage(strText, Me, 0, False)
    End Sub

    Private Sub RaiseFilterEditorEvent(files As String(), dev As AirDevice, blnIsFolder As Boolean)
        RaiseEvent FilterEditor(files, dev, blnIsFolder)
    End Sub

    ''' <summary>Shows strText in a message box over owner; the kind and the flag change nothing here.</summary>
    Private Sub ShowMessage(strText As String, owner As Form, intKind As Integer, blnFlag As Boolean)
        ' The owner's caption is used as the dialog title.
        tbMessageBox.ShowDialog(owner, owner.Text, strText, MessageBoxButtons.OK)
    End Sub

    '自动登录
    Private Sub AutoLogin(ByVal handler As ParameterizedThreadStart, ByVal objParas As Object)
        Dim t As Thread = New Thread(handler)
        ' As a background thread, it does not keep the process alive at exit.
        t.IsBackground = True
        t.Start(objParas)
    End Sub

    Private Sub AutoLoginManageAccount(ByVal objObject As Object)

    End Sub

    '文件传输
    Private Sub OnFileTransfer(ByVal sender As Object, ByVal e As AirFileArgs)
        ' Without a socket, the transfer request is ignored.
        If mSocket IsNot Nothing Then
            Dim items As List(Of MultiThreadDownloadItemInfo) = MultiThreadDownloadHelper.ConvertToList(e.Paths, e.Path, RegistryHelper.PCDownloadPath)
            mDownManager.Add(items)
        End If
    End Sub

    '添加任务
    Private Sub OnTaskAdd(ByVal item As MultiThreadDownloadItem)
        If TypeOf item Is MultiThreadDownloadItemInfo Then
            ' The indexer replaces an existing entry with the same key instead of throwing. Items
            ' of other types are not stored, so later ID lookups miss them.
            mTaskPaths(item.Individuality) = item
        End If
    End Sub

    Private Sub OnDownloading(sender As Object, e As MultiThreadDownloadEventArgs)
        ' The guard skips events whose ID was never recorded by OnTaskAdd.
        If mTaskPaths.ContainsKey(e.ID) Then
            Dim info As MultiThreadDownloadItemInfo = mTaskPaths(e.ID)
        End If

    End Sub

    Private Sub OnDownloaded(sender As Object, e As MultiThreadDownloadCompletedEventArgs)
        If mTaskPaths.ContainsKey(e.ID) Then
            Dim info As MultiThreadDownloadItemInfo = mTaskPaths(e.ID)
        End If
    End Sub

    Private Sub OnCancel(sender As Object, e As EventArgs)
        ' CType throws if sender is not a download item info.
        Dim info As MultiThreadDownloadItemInfo = CType(sender, MultiThreadDownloadItemInfo)
        ' Only the key matters here. Cancelling the same task twice just rewrites its entry.
        mHasCancelTasks(info.TaskGuid) = String.Empty
    End Sub
End Class
