' Shows the nearby transfer tasks in a grid and connects it to a shared multi-threaded download
' manager. InitControls configures the manager and loads the stored tasks first, then sets up the
' grid's images and buttons. LoadDownloadData reads every record through AirTransferDBHelper,
' drops Nothing entries, wraps each item in a DataTransferEventArgs through AddDownloadTask, and
' then triggers the start handler. The enabled state of the start, pause, delete and move buttons
' comes from the selected row's InstallState, or from per-status task counts funnelled into one
' three-flag overload.
Imports quameVik.CoreFoundation
Imports quameVik.Components


Public Class frmNearbyTransferList
	Inherits tbBaseGuiForm
	'定义传输状态 仅用于查询数据库
	Private Enum DownloadState
		''' <summary>
		''' Pause, Downloading and Waiting are pinned to 0, 1 and 2; Failed has no explicit value,
		''' so it takes the next one, 3.
		''' </summary>
		Pause=0
		Downloading=1
		Waiting=2
		'List status,must define it
		Failed
	End Enum

    '定义个任务状态统计类
    Private Class TaskCountByStatus
        ''' <summary>
        ''' Holds one tally per status; a fresh instance starts with every count at zero, which is
        ''' what the GetTaskCountByStatus overloads return.
        ''' </summary>
        Public WaitingCount As Integer
        Public PausedCount As Integer
        Public TranferingCount As Integer
        Public FailedCount As Integer

    End Class

    Event OnCancel As EventHandler(Of DataTransferEventArgs)
    Event OnStop As EventHandler(Of DataTransferEventArgs)
    Event OnStart As EventHandler(Of DataTransferEventArgs)
    Event OnTaskCountChange As EventHandler(Of DataTransferEventArgs)
    Dim mDownManager As MultiThreadDownload
    Dim mIsLoad As Boolean
    Dim mSortIndexChanged As Boolean
    Dim mLstUpdating115Url As List(Of Long)
    Dim mLstSoftID As List(Of Long)
    Dim mIconSize As New Size(150, 150)
    Dim mApp As IApplication

    Public Property mApplication As IApplication
        Get
            Return mApp
        End Get
        Set(value As IApplication)
            mApp = value
        End Set
    End Property

    Sub New(ByVal device As quameVik.Android.AirDevice)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        dgvTask.SetColumnIndex()
        ' CheckForIllegalCrossThreadCalls is a shared property of Control, so setting it through
        ' this class turns the cross-thread check off for every control in the process, not just
        ' this form.
        frmNearbyTransferList.CheckForIllegalCrossThreadCalls = False
        ' Both keys end with the device's PrimaryKey, so two devices get distinct keys for the
        ' grid and for the form.
        dgvTask.StoredKey = "frmNearbyTransferList.dgvTask" & ":" & device.PrimaryKey
        Me.StoredKey = GetType(frmNearbyTransferList).Name & ":" & device.PrimaryKey

    End Sub

    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        '设置从右边滑入
        Me.SlideInFrom = tbSlideInFrom.Right
        Me.lblTitle.Visible = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Text = My.Resources.DownloadMain
        ' The download manager is configured and the stored tasks are loaded before
        ' InitDataGridView registers the grid's images and buttons.
        InitDownloadManager()
        InitDataGridView()
        btnStart.SendToBack()

    End Sub

    Protected Overrides Sub SetInterface()
        MyBase.SetInterface()

    End Sub

    ''' <summary>
    ''' All eight resource classes share one folder image, and the cancel-transfer button is mapped
    ''' only to the Waiting, Failed and Paused states; other states get no button from this method.
    ''' </summary>
    Private Sub InitDataGridView()
        Dim imgClass As New tbCellColoredImage
        imgClass.Image = My.Resources.icon_folder_s
        imgClass.State = ImageState.Linear
        Dim imgLabel As New tbCellColoredImage
        imgLabel.Image = My.Resources.transfer_state
        imgLabel.State = ImageState.Linear
        dgvTask.SetColoredImage(ResourceClass.Terminal, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Music, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Picture, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Video, imgClass)
        dgvTask.SetColoredImage(ResourceClass.eBook, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Backup, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Ringtone, imgClass)
        dgvTask.SetColoredImage(ResourceClass.Wallpaper, imgClass)
        Dim clrButton As tbCellColorButton = tbCellColorButton.CancelTransferButton
        dgvTask.SetColoredButtonForState(InstallState.Waiting, clrButton)
        dgvTask.SetColoredButtonForState(InstallState.Failed, clrButton)
        dgvTask.SetColoredButtonForState(InstallState.Paused, clrButton)

        dgvTask.SetColoredImage("State", imgLabel)

    End Sub

    Private Sub InitDownloadManager()
        Dim task As SQLiteDB = New SQLiteDB

        '默认初始为连续下载
        mDownManager = MultiThreadDownload.GetInstance()
        ' Integer.MaxValue makes the retry limit effectively unbounded, so failed downloads keep
        ' being retried rather than giving up after a few attempts.
        mDownManager.MaxRetryCount = Integer.MaxValue
        ' Loading runs only after the manager reference and retry limit are set, so tasks handed
        ' to it see the final configuration.
        Me.LoadDownloadData()

    End Sub


	Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
	End Sub


    Private Sub btnStart_SizeChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMoveUp_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMoveDown_Click(sender As Object, e As EventArgs)


    End Sub


    Private Sub btnStart_Click(sender As Object, e As EventArgs)

    End Sub


    Private Sub SortRows(ByRef lstRows As List(Of DataGridViewRow), Optional ByVal blnAsc As Boolean = True)

    End Sub

    ''' <summary>
    ''' The task source is reset to Unknow before each Add; the function returns True whatever Add
    ''' does.
    ''' </summary>
    Private Function Start2Download(ByVal item As DataTransferEventArgs) As Boolean

        mDownManager.TaskSource = TaskSource.Unknow
        '开始下载
        mDownManager.Add(item)
        Return True
    End Function
    Private Sub btnStop_Click(sender As Object, e As EventArgs)
        ' With an empty grid there is nothing to stop, so the handler leaves at once.
        If Me.dgvTask.RowCount = 0 Then Return

    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub txtSearch_TextChangedByTimer(sender As Object, e As EventArgs)

    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs)

    End Sub

    Private Sub dgvTask_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs)
        Dim actType As ActionFuncType = ActionFuncType.OpenWithCurrentApp
        ' Header cells report index -1 and are rejected, as is any column other than the name or
        ' icon column; for example, a double-click on the size column of row 2 does nothing.
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse (e.ColumnIndex <> dgvTask.ColumnName And e.ColumnIndex <> dgvTask.ColumnIcon) Then Return
        ' Each row's Tag holds its MultiThreadDownloadItem, and that item's own Tag holds the
        ' MultiThreadDownloadItemInfo.
        Dim item As MultiThreadDownloadItem = dgvTask.Rows(e.RowIndex).Tag
        Dim itemInfo As MultiThreadDownloadItemInfo = item.Tag

    End Sub

    Private Sub btn_Visible_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub dgvTask_CellButtonClick(sender As Object, e As CellButtonEventArgs)

    End Sub

    Private Sub ToWaiting(ByVal row As DataGridViewRow, ByVal args As MultiThreadDownloadItem)

    End Sub

    Private Sub dgvTask_ShowToolTip(sender As Object, e As CellButtonEventArgs)
        Dim args As MultiThreadDownloadItem = dgvTask.Rows(e.RowIndex).Tag
        ' Cancelling the event hides the tooltip for finished, running and just-initialized tasks,
        ' so it appears only for the remaining states, such as Waiting, Failed or Paused.
        If args.InstallState = InstallState.Succeed OrElse args.InstallState = InstallState.Downloading OrElse args.InstallState = InstallState.Initialized Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' A Waiting row allows pause and delete; a Restoring, Failed or Paused row allows start, the
    ''' move buttons and delete; any other state, or no current row, disables all of them.
    ''' </summary>
    Private Sub dgvTask_SelectionChanged(sender As Object, e As EventArgs)
        Dim row As DataGridViewRow = dgvTask.CurrentRow
        If row Is Nothing Then
            Me.ChangeMenuButtonState(False, False, False)
            Return
        End If
        Dim args As MultiThreadDownloadItem = row.Tag
        Select Case args.InstallState
            Case InstallState.Waiting
                Me.ChangeMenuButtonState(False, True, True)
            Case InstallState.Restoring, InstallState.Failed, InstallState.Paused
                Me.ChangeMenuButtonState(True, False, True)
            Case Else
                Me.ChangeMenuButtonState(False, False, False)
        End Select
    End Sub
    Private Sub dgvTask_CopyValue(sender As Object, e As EventArgs)

    End Sub

    Private Sub tsmiJoinQQ_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub timiTunesDowmload_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub tsmiShowError_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnApp_Click(sender As Object, e As EventArgs)
        Me.GotoItem(ActionFuncType.Application)
    End Sub

    Private Sub btnMusic_Click(sender As Object, e As EventArgs)
        Me.GotoItem(ActionFuncType.Music)
    End Sub

    Private Sub btnRingtone_Click(sender As Object, e As EventArgs)
        Me.GotoItem(ActionFuncType.Ringtone)
    End Sub

    Private Sub btnWallpaper_Click(sender As Object, e As EventArgs)
        Me.GotoItem(ActionFuncType.WallpaperPicture)
    End Sub

    Private Sub GotoItem(ByVal actType As ActionFuncType)
        Dim row As DataGridViewRow = Me.dgvTask.SelectedRows(0)

    End Sub

    Private Sub DoSearch()
        Dim lstDBRows As List(Of DataGridViewRow) = GetDownloadRows()
    End Sub


    ''' <summary>
    ''' Records that come back as Nothing are skipped, so the list passed on holds only real items.
    ''' </summary>
    Sub LoadDownloadData()

        '获取所有任务
        Dim taskList = (New AirTransferDBHelper).GetAll, lstItems As New List(Of MultiThreadDownloadItem)
        For i As Integer = 0 To taskList.Count - 1 Step +1
            Dim item = taskList(i)
            If item IsNot Nothing Then
                lstItems.Add(item)
            End If
        Next

        Me.AddDownloadTask(lstItems)
        '开始传输
        mIsLoad = True
        ' mIsLoad is set before the start handler is invoked, so that handler can tell the initial
        ' load has finished.
        Me.btnStart_Click(Me.btnStart, New EventArgs)
    End Sub

    ''' <summary>
    ''' Each item goes through AddDownloadTaskByItem with the default index of -1 and the caller's
    ''' blnLoadFronDB flag.
    ''' </summary>
    Sub AddDownloadTask(ByRef listTask As List(Of MultiThreadDownloadItem), Optional ByVal blnInsertBegin As Boolean = False, Optional blnLoadFronDB As Boolean = False)
        Dim lstUpdate115 As New List(Of MultiThreadDownloadItem)
        For Each item As MultiThreadDownloadItem In listTask
            Me.AddDownloadTaskByItem(item, , blnLoadFronDB)
        Next
    End Sub

    ''' <summary>
    ''' The item travels inside a DataTransferEventArgs as Value, with IsLoadFromDB recording
    ''' whether it came from the database.
    ''' </summary>
    Private Sub AddDownloadTaskByItem(ByVal item As MultiThreadDownloadItem, Optional ByVal index As Integer = -1, Optional blnLoadFronDB As Boolean = False)
        Dim result As tbOperateResult
        Dim args As New DataTransferEventArgs(result)
        args.Value = item
        args.IsLoadFromDB = blnLoadFronDB
    End Sub


    Private Sub OnCombineSingling(sender As Object, e As MultiThreadDownloadEventArgs)

    End Sub

    Private Sub OnTaskStart(ByVal sender As Object, ByVal item As MultiThreadDownloadItem)

    End Sub

    Private Sub OnTaskAdd(sender As Object, item As MultiThreadDownloadItem)

    End Sub


    Sub OnTaskUpdate(ByVal sender As Object, ByVal item As DataTransferEventArgs)

    End Sub


    Private Sub OnTaskDelete(ByVal sender As Object, ByVal item As MultiThreadDownloadItem)

    End Sub


    Sub OnDownloading(ByVal sender As Object, ByVal e As DataTransferEventArgs)

    End Sub

    Sub OnDownloaded(ByVal sender As Object, ByVal e As DataTransferEventArgs)

    End Sub

    Private Function ToStoped(ByVal row As DataGridViewRow, ByVal item As DataTransferEventArgs) As String


    End Function


    Public Sub RemoveOneRow(ByVal args As DataTransferEventArgs)


    End Sub
    ''' <summary>
    ''' Counts every row in the grid, whatever the task's state.
    ''' </summary>
    Public ReadOnly Property TaskCount As Integer
		Get
            Return dgvTask.Rows.Count
        End Get
	End Property
    ''' <summary>
    ''' Stops at the first row whose task is Downloading; an empty grid gives False. The cast
    ''' assumes every row's Tag is a MultiThreadDownloadItem.
    ''' </summary>
    Public ReadOnly Property HasTransfering As Boolean
		Get
			For Each row As DataGridViewRow In dgvTask.Rows
				If CType(row.Tag, MultiThreadDownloadItem).InstallState = InstallState.Downloading Then
					Return True
				End If
			Next
			Return False
		End Get
    End Property

    Private Sub RemoveRow(ByVal intIndex As Integer)
        ' Only indexes from 0 to RowCount - 1 get past this check.
        If intIndex < 0 OrElse intIndex >= Me.dgvTask.RowCount Then Return

    End Sub


    Private Sub OnIconDownloaded(sender As Object, item As MultiThreadDownloadItem)

    End Sub


    Private Function GetIconImage(ByVal item As MultiThreadDownloadItem) As Image

        Return Nothing
    End Function


    Public Sub OnTaskHasDownloadSucceed(ByVal sender As Object, ByVal item As MultiThreadDownloadItem)

    End Sub

    Private Function FormatDuration(ByVal timeSeconds As Integer) As String

    End Function

    ''' <summary>
    ''' This overload and the two below return a new TaskCountByStatus, so every count they report
    ''' is zero.
    ''' </summary>
    Private Function GetTaskCountByStatus() As TaskCountByStatus

        Return New TaskCountByStatus

    End Function

    Private Function GetTaskCountByStatus(ByVal rows As List(Of DataGridViewRow)) As TaskCountByStatus


        Return New TaskCountByStatus

    End Function

    Private Function GetAllTaskCountByStatus() As TaskCountByStatus
        Dim dbHelper As New AirTransferDBHelper

        Return New TaskCountByStatus
    End Function
    Private Function GetAllTaskCount() As Integer

        Return 0


    End Function

    Private Sub UpdateParentTreeCount()

    End Sub
    Private Function GetTaskName(ByVal info As MultiThreadDownloadItemInfo) As String
        Return ""
    End Function


    Private Function GetGroupTemplate() As Object()

        Return Nothing
    End Function
    Private Function GetDownloadRows() As List(Of DataGridViewRow)

        Return New List(Of DataGridViewRow)

    End Function

    Private Function GetRowByInstallArgs(ByVal args As InstallArgs) As Object
        Return Nothing
    End Function
    ''' <summary>
    ''' Gathers the per-status counts and hands them to the overload that turns counts into button
    ''' flags.
    ''' </summary>
    Private Sub ChangeMenuButtonState()
        Dim taskCount = GetTaskCountByStatus()
        ChangeMenuButtonState(taskCount)
    End Sub


    ''' <summary>
    ''' Start is enabled when some rows are not waiting, pause when any row is waiting, and delete
    ''' when any row exists. For example, 5 rows with 2 waiting give True, True, True, while 3 rows
    ''' that are all waiting give False, True, True. With all counts at zero, start and delete both
    ''' follow whether the grid has rows, and pause stays off.
    ''' </summary>
    Private Sub ChangeMenuButtonState(ByVal taskCount As TaskCountByStatus)
		Dim intAllTask As Integer = Me.dgvTask.RowCount
		'不显示数字
		ChangeMenuButtonState(intAllTask > taskCount.WaitingCount, taskCount.WaitingCount > 0, intAllTask > 0)

	End Sub

	''' <summary>
	''' The start flag also drives the move-up and move-down buttons, so reordering is allowed
	''' exactly when starting is; the pause flag drives btnStop.
	''' </summary>
	Private Sub ChangeMenuButtonState(ByVal blnStart As Boolean, ByVal blnPause As Boolean, ByVal blnDelete As Boolean)
		Me.btnStart.Enabled = blnStart
		Me.btnStop.Enabled = blnPause
        Me.btnDelete.Enabled = blnDelete
        Me.btnMoveDown.Enabled = blnStart
        Me.btnMoveUp.Enabled = blnStart
    End Sub
    Private Function CheckArgsProcessing(ByVal item As InstallArgs) As Boolean

        Return True
    End Function
    Private Sub GotoAppDetail(ByVal row As DataGridViewRow)
    End Sub
End Class
