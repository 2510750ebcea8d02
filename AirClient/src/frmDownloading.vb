' Shows the download tasks kept by the shared MultiThreadDownload manager in a grid: one row per
' DataTransferEventArgs, with the task stored in the row's Tag and matched back to its row by the
' identity of its InstallArgs. LoadDownloadData fills the grid from the manager's mListItem and
' then subscribes to the manager's events and to each item's OnProgress and OnStatusChanged. Those
' handlers may run off the UI thread, so grid work is posted through BeginInvoke. The buttons only
' change a task's Status and raise OnStart, OnStop or OnCancel for the owner to act on. The
' manager outlives the form, so every subscription made here is removed again on close and on
' dispose.
Option Strict Off
Imports System.IO
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation

''' <summary>
''' InitControls, SetInterface and BeforeFormClose below override members of tbBaseGuiForm.
''' </summary>
Public Class frmDownloading
    Inherits tbBaseGuiForm

#Region "Event"

    ''' <summary>
    ''' Every event here is raised with sender Nothing and the task as the argument. OnCancel comes
    ''' from Delete and from the button in a progress cell.
    ''' </summary>
    Public Event OnCancel As EventHandler(Of DataTransferEventArgs)
    ''' <summary>
    ''' Raised by Stop for each Processing or Waiting task, and by Delete for each selected
    ''' Processing task before its OnCancel.
    ''' </summary>
    Public Event OnStop As EventHandler(Of DataTransferEventArgs)
    ''' <summary>
    ''' Raised by Start2Download after the task has been set to Processing, so handlers already see
    ''' the new state.
    ''' </summary>
    Public Event OnStart As EventHandler(Of DataTransferEventArgs)
    Public Event OnTaskCountChange As EventHandler(Of DataTransferEventArgs)
#End Region

#Region "Properties"
    '记录当前手机是否存在下载中的任务
    Private Class TaskCountByStatus
        Public WaitingCount As Integer
        Public PausedCount As Integer
        Public TranferingCount As Integer
        Public FailedCount As Integer
    End Class

    ''' <summary>
    ''' Of these members, this form uses only Failed, which OnDownloaded translates into the status
    ''' text of a failed row.
    ''' </summary>
    Private Enum DownloadState As Integer
        Pause = 0
        Downloading = 1
        Waiting = 2
        Failed = 3
    End Enum

    Public Property mApplication As IApplication
        Get
            Return mApp
        End Get
        Set(value As IApplication)
            mApp = value
        End Set
    End Property

#End Region

#Region "Variables"
    ''' <summary>
    ''' Comes from MultiThreadDownload.GetInstance, so other views may share it. Each AddHandler on
    ''' it here needs a matching RemoveHandler in BeforeFormClose or Disposed.
    ''' </summary>
    Private mDownManager As MultiThreadDownload
    Private mIsLoad As Boolean

    Private mSortIndexChanged As Boolean '排序发生过改变

    '115图集，正在获取下载地址的imageid及正在获取的smallsortindex
    Private mLstUpdating115Url As List(Of Long)
    ''正在下载的任务软件id
    Private mLstSoftID As List(Of Long)
    Private mIconSize As Size
    Private mApp As IApplication
    Private mDevice As AirDevice
#End Region

#Region "Constructors"
    ''' <summary>
    ''' The device is kept for InitDownloadManager and OnCombineSingling. The manager is fetched
    ''' here but not subscribed to until LoadDownloadData.
    ''' </summary>
    Public Sub New(ByVal device As AirDevice)

        MyBase.New()

        mDevice = device
        'This call is required by the designer.
        InitializeComponent()
        mDownManager = MultiThreadDownload.GetInstance()
    End Sub

#End Region

#Region "Initialization"
    ''' <summary>
    ''' DoLoad on the shared manager runs before the grid is built. The two ID lists are created
    ''' last, so no code that uses them may run before this method.
    ''' </summary>
    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        Me.Text = GetTranslation("下载")
        mDownManager.DoLoad()
        txtSearch.WaterMark = GetTranslation("搜索")
        txtSearch.ButtonImage = My.Resources.sys_search_delete
        btnOpen.Text = GetTranslation("打开文件夹")
        btnStart.Text = GetTranslation("开始")
        btnStop.Text = GetTranslation("暂停")
        btnDelete.Text = GetTranslation("删除")
        InitDataGridView()
        mLstUpdating115Url = New List(Of Long)
        mLstSoftID = New List(Of Long)
    End Sub

    ''' <summary>
    ''' The arguments are translation keys, not display text.
    ''' </summary>
    Protected Overrides Sub SetInterface()
        tsmiJoinQQ.Text = GetTranslation("Settings.vb-78")
        timiTunesDowmload.Text = GetTranslation("frmDownloading.vb-210")
        tsmiShowError.Text = GetTranslation("frmDownloading.vb-211")
    End Sub

    ''' <summary>
    ''' The column order icon, progress, Status, Download must match the order of cell values in
    ''' AddDownloadTaskByItem. The names "progress", "Status" and "Download" are the keys used by
    ''' cell lookups throughout the form. Widths are scaled by SytaTec.DpiConst, so 125 becomes 250
    ''' at a factor of 2.
    ''' </summary>
    Private Sub InitDataGridView()
        mIconSize = New Size(32, 32)
        dgvTask.AutoGenerateColumns = False
        dgvTask.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        '修改默认行样式
        Dim dgvDefaultStyle As DataGridViewCellStyle = dgvTask.RowsDefaultCellStyle.Clone()
        dgvDefaultStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
        dgvDefaultStyle.ForeColor = Color.FromArgb(75, 75, 75)
        dgvDefaultStyle.SelectionBackColor = Color.FromArgb(229, 243, 255)
        dgvDefaultStyle.SelectionForeColor = Color.FromArgb(75, 75, 75)
        dgvTask.RowsDefaultCellStyle = dgvDefaultStyle

        dgvTask.Columns.AddRange({
                                     dgvTask.CreateColumn(GetType(String), "icon", GetTranslation("frmDownloading.vb-1"), 125 * SytaTec.DpiConst, False, , , , , , , DataGridViewColumnSortMode.NotSortable),
                                     dgvTask.CreateColumn(GetType(quameVik.Components.tbProgressBar), "progress", GetTranslation("frmDownloading.vb-2"), 180 * SytaTec.DpiConst, , CellButtonStyle.Remove, Nothing, , , , , DataGridViewColumnSortMode.NotSortable),
                                     dgvTask.CreateColumn(GetType(String), "Status", GetTranslation("frmDownloading.vb-3"), 110 * SytaTec.DpiConst, , , , DataGridViewContentAlignment.MiddleCenter, , , , , "Status"),
                                     dgvTask.CreateColumn(GetType(String), "Download", GetTranslation("frmDownloading.vb-4"), 220 * SytaTec.DpiConst, , , , DataGridViewContentAlignment.MiddleRight, , , DataGridViewColumnSortMode.NotSortable)
        })

        dgvTask.Columns(0).Frozen = False
    End Sub

    ''' <summary>
    ''' Called from LoadDownloadData. AddHandler subscribes again on every call, so these two
    ''' handlers get one more subscription each time it runs.
    ''' </summary>
    Private Sub InitDownloadManager()
        mDownManager.mCurrDevice = mDevice
        AddHandler mDownManager.OnDownloading, AddressOf OnDownloading
        AddHandler mDownManager.OnDownloaded, AddressOf OnDownloaded
    End Sub

#End Region

#Region "Form Actions"

    ''' <summary>
    ''' Disposed calls this as well, so it can run twice. RemoveHandler for a delegate that is not
    ''' attached does nothing.
    ''' </summary>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
        RemoveHandler mDownManager.OnDownloading, AddressOf OnDownloading
        RemoveHandler mDownManager.OnDownloaded, AddressOf OnDownloaded
    End Sub

    ''' <summary>A list disposed with its page, without closing, leaves the shared manager too.</summary>
    Private Sub frmDownloading_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        BeforeFormClose(False)
        RemoveHandler mDownManager.OnTaskAdd, AddressOf OnTaskAdd
        RemoveHandler mDownManager.OnTaskStart, AddressOf OnTaskStart
        ' Items whose rows were deleted were already detached in btnDelete_Click. This loop covers
        ' the tasks that are still held by the manager.
        For Each item As DataTransferEventArgs In mDownManager.mListItem
            RemoveHandler item.OnProgress, AddressOf OnTaskUpdate
            RemoveHandler item.OnStatusChanged, AddressOf OnTaskUpdate
        Next
    End Sub
    ''' <summary>
    ''' Keeps btnStart right-aligned 5 pixels inside the grid's right edge. With a grid width of 800
    ''' and a button width of 80, Left becomes 715.
    ''' </summary>
    Private Sub btnStart_SizeChanged(sender As Object, e As EventArgs) Handles btnStart.SizeChanged, dgvTask.SizeChanged
        btnStart.Location = New Point(dgvTask.Width - btnStart.Width - 5, btnStart.Top)
    End Sub

    Private Sub btnMoveUp_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnMoveDown_Click(sender As Object, e As EventArgs)
    End Sub


    ''' <summary>
    ''' Only one task starts per click. The candidate rows are sorted by the task's Index, and the
    ''' loop stops at the first row that Start2Download accepts. That function returns False only
    ''' when the row's Tag is not a DataTransferEventArgs.
    ''' </summary>
    Private Sub btnStart_Click(sender As Object, e As EventArgs) Handles btnStart.Click
        '获取可以开始的列表（等待和暂停）
        Dim lstWaitingRows As New List(Of DataGridViewRow)
        ' The filter compares the displayed status text with a translated string (late-bound under
        ' Option Strict Off), so the match depends on the current language.
        lstWaitingRows.AddRange(From row As DataGridViewRow In GetDownloadRows() Where row.Cells("Status").Value <> GetTranslation("frmDownloading.vb-7"))
        SortRows(lstWaitingRows, True)
        For Each row As DataGridViewRow In lstWaitingRows
            Dim mItem = TryCast(row.Tag, DataTransferEventArgs)
            If Start2Download(mItem) Then
                row.Selected = True
                Exit For
            End If
        Next
        ChangeMenuButtonState()
    End Sub

    ''' <summary>
    ''' Sorts the list in place and leaves the grid's own order alone. Task Index values 3, 1, 2
    ''' become 1, 2, 3, or 3, 2, 1 when blnAsc is False. Equal indexes return 0, and List.Sort does
    ''' not keep their order. Every Tag must be a DataTransferEventArgs, or DirectCast throws.
    ''' </summary>
    Private Sub SortRows(ByRef lstRows As List(Of DataGridViewRow), Optional blnAsc As Boolean = True)
        lstRows.Sort(Function(x, y)
                         Dim X1, X2 As Integer
                         X1 = DirectCast(x.Tag, DataTransferEventArgs).Index
                         X2 = DirectCast(y.Tag, DataTransferEventArgs).Index
                         Return If(X1 < X2, If(blnAsc, -1, 1),
                            If(X1 > X2, If(blnAsc, 1, -1), 0))
                     End Function)
    End Sub

    '开始
    Private Function Start2Download(item As DataTransferEventArgs) As Boolean
        If item Is Nothing Then Return False
        item.Status = TaskState.Processing


        RaiseEvent OnStart(Nothing, item)
        Return True
    End Function


    ''' <summary>
    ''' Acts on every row in the grid, not only the selected ones. Tasks in any state other than
    ''' Processing or Waiting are left untouched.
    ''' </summary>
    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        '获取正在下载列表(排除暂停和停止)
        For Each row As DataGridViewRow In dgvTask.Rows
            Dim mItem = TryCast(row.Tag, DataTransferEventArgs)
            If mItem.Status = TaskState.Processing OrElse mItem.Status = TaskState.Waiting Then
                mItem.Status = TaskState.Paused
                row.Cells("Status").Value = TranslationService.Translate(mItem.Status)
                RaiseEvent OnStop(Nothing, mItem)
            End If
        Next
        ChangeMenuButtonState()
    End Sub

    '停止，删除条目
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        If dgvTask.SelectedRows.Count <= 0 Then Return

        Dim mItem = TryCast(dgvTask.SelectedRows(0).Tag, DataTransferEventArgs)
        If mItem.Status = TaskState.Copying Then
            tbMessageBox.Show(GetTranslation(" "), GetTranslation(" "), MessageBoxButtons.OK)
            Exit Sub
        End If

        Dim dr As DialogResult = tbMessageBox.ShowDialog(Me, GetTranslation("删除"), GetTranslation("确定要删除下载任务吗？"),
                                                    MessageBoxButtons.OKCancel,
                                                   tbMessageBoxIcon.Message)
        If dr <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If


        ' For each selected row: a Processing task is first paused and raises OnStop, then every
        ' row raises OnCancel, is removed and is detached. A late update for that task then finds
        ' no row and returns early in OnTaskUpdate.
        For Each row As DataGridViewRow In dgvTask.SelectedRows
            mItem = TryCast(row.Tag, DataTransferEventArgs)
            Select Case mItem.Status
                Case TaskState.Processing
                    mItem.Status = TaskState.Paused
                    row.Selected = False
                    RaiseEvent OnStop(Nothing, mItem)
            End Select
            ' OnCancel is raised for every selected row whatever its status; then the row leaves the list.
            RaiseEvent OnCancel(Nothing, mItem)
            dgvTask.Rows.Remove(row)

            RemoveHandler mItem.OnProgress, AddressOf OnTaskUpdate


            RemoveHandler mItem.OnStatusChanged, AddressOf OnTaskUpdate

        Next
        ChangeMenuButtonState()
    End Sub

    ''' <summary>
    ''' If the destination file exists, it is shown in the file explorer. Otherwise its folder path
    ''' is handed to Helper.OpenWebPage.
    ''' </summary>
    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        If dgvTask.SelectedRows Is Nothing OrElse dgvTask.SelectedRows.Count <= 0 Then
            Return
        End If
        ' The Tag is converted implicitly, which Option Strict Off allows.
        Dim item As DataTransferEventArgs = dgvTask.SelectedRows(0).Tag
        If IO.File.Exists(item.Destination) Then
            Util.GotoExplorerEx.GotoFolderEx(item.Destination)
        Else
            Helper.OpenWebPage(Path.GetDirectoryName(item.Destination))
        End If
    End Sub


    ''' <summary>
    ''' Searching runs when txtSearch raises TextChangedByTimer, not on each key press.
    ''' </summary>
    Private Sub txtSearch_TextChangedByTimer(sender As Object, e As EventArgs) Handles txtSearch.TextChangedByTimer
        DoSearch()
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
    End Sub

    Private Sub dgvTask_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvTask.CellDoubleClick
        btn_Visible_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Hides the cell tooltip when the grid becomes invisible, so it does not stay on screen.
    ''' </summary>
    Private Sub btn_Visible_Click(sender As Object, e As EventArgs) Handles dgvTask.VisibleChanged
        If Not dgvTask.Visible Then
            tipDgvCell.Hide(dgvTask)
        End If
    End Sub

    ''' <summary>
    ''' The index guards reject the header row or column (-1) and a row index that is no longer in
    ''' the grid. Only the button in the "progress" column does anything.
    ''' </summary>
    Private Sub dgvTask_CellButtonClick(sender As Object, e As CellButtonEventArgs) _
        Handles dgvTask.CellButtonClick
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse e.RowIndex >= dgvTask.RowCount Then Return
        Dim row As DataGridViewRow = dgvTask.Rows(e.RowIndex)
        Dim columnName As String = row.DataGridView.Columns(e.ColumnIndex).Name
        If columnName = "progress" Then
            Dim mRelyItem = TryCast(row.Tag, DataTransferEventArgs)
            ToWaiting(row, mRelyItem)
        End If

    End Sub

    '转移到等待
    Private Sub ToWaiting(row As DataGridViewRow, args As DataTransferEventArgs)
        args.Status = TaskState.Paused
        row.Cells("Status").Value = TranslationService.Translate(args.Status)
        RaiseEvent OnCancel(Nothing, args)
    End Sub

    ''' <summary>
    ''' The cell's displayed text is matched against translated strings, so each tooltip follows the
    ''' current language. Out-of-range cells and unmatched text clear the tooltip.
    ''' </summary>
    Private Sub dgvTask_ShowToolTip(sender As Object, e As CellButtonEventArgs) Handles dgvTask.ShowToolTip
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse e.RowIndex >= dgvTask.RowCount Then
            tipDgvCell.SetToolTip(dgvTask, "")
            Return
        End If
        Select Case dgvTask.Rows(e.RowIndex).Cells(e.ColumnIndex).Value?.ToString()
            Case GetTranslation("frmDownloading.vb-12")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-13"))
            Case GetTranslation("frmDownloading.vb-14")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-15"))
            Case GetTranslation("frmDownloading.vb-16")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-17"))
            Case GetTranslation("frmDownloading.vb-18")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-19"))
            Case GetTranslation("frmDownloading.vb-20")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-21"))
            Case GetTranslation("frmDownloading.vb-22")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-23"))
            Case GetTranslation("frmDownloading.vb-24")
                tipDgvCell.SetToolTip(dgvTask, GetTranslation("frmDownloading.vb-25"))
            Case Else
                tipDgvCell.SetToolTip(dgvTask, "")
        End Select
    End Sub

    '当选中条目发生变化时，调整按钮可操作状态
    Private Sub dgvTask_SelectionChanged(sender As Object, e As EventArgs) Handles dgvTask.SelectionChanged
        ChangeMenuButtonState()
    End Sub

    ''' <summary>
    ''' Puts the Source of each selected task on its own line. Sources "a" and "b" give "a",
    ''' newline, "b", newline.
    ''' </summary>
    Private Sub dgvTask_CopyValue(sender As Object, e As EventArgs)
        If dgvTask.SelectedRows Is Nothing OrElse dgvTask.SelectedRows.Count <= 0 Then Return
        Dim strData As String = ""
        For Each row As DataGridViewRow In dgvTask.SelectedRows
            Dim mRelyItem = TryCast(row.Tag, DataTransferEventArgs)
            strData &= mRelyItem.Source & Environment.NewLine
        Next
        If Not String.IsNullOrEmpty(strData) Then
            Clipboard.SetText(strData)
        End If
    End Sub


    Private Sub tsmiJoinQQ_Click(sender As Object, e As EventArgs) Handles tsmiJoinQQ.Click
        Process.Start(My.Resources.AirDroidWebSiteHK & "/tuwen/qq_group_connect.html")
    End Sub

    Private Sub timiTunesDowmload_Click(sender As Object, e As EventArgs) Handles timiTunesDowmload.Click
        Process.Start("https://store.example/app/download")
    End Sub

    ''' <summary>
    ''' For the first selected row, shows the task's Data as text, or a fixed translated message
    ''' when Data is Nothing.
    ''' </summary>
    Private Sub tsmiShowError_Click(sender As Object, e As EventArgs) Handles tsmiShowError.Click
        If dgvTask.SelectedRows Is Nothing OrElse dgvTask.SelectedRows.Count <= 0 Then Return
        Dim row As DataGridViewRow = dgvTask.SelectedRows(0)
        Dim mRelyItem = TryCast(row.Tag, DataTransferEventArgs)
        Dim message As String = If(mRelyItem.Data Is Nothing, GetTranslation("frmDownloading.vb-207"), mRelyItem.Data.ToString())
        tbMessageBox.Show(GetTranslation("Media_frmMain.vb-4"), message, MessageBoxButtons.OK, tbMessageBoxIcon.Message)
    End Sub

    Private Sub btnApp_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnMusic_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnRingtone_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnWallpaper_Click(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' actType is not read; the call only reruns DoSearch.
    ''' </summary>
    Private Sub GotoItem(actType As ActionFuncType)
        DoSearch()
    End Sub

    Private Sub DoSearch()
    End Sub

#End Region

#Region "Functions"
    ''' <summary>
    ''' Rows for the items the manager already holds are added before any manager events are
    ''' subscribed. AddDownloadTaskByItem skips tasks that already have a row, so calling this again
    ''' adds no duplicate rows.
    ''' </summary>
    Public Sub LoadDownloadData()

        For Each item As quameVik.CoreFoundation.DataTransferEventArgs In mDownManager.mListItem
            AddDownloadTaskByItem(item)
        Next
        InitDownloadManager()
        ChangeMenuButtonState()

        ' OnTaskAdd is removed before it is added, so repeated calls keep one subscription.
        ' OnTaskStart is only added, so it gains one subscription per call.
        RemoveHandler mDownManager.OnTaskAdd, AddressOf OnTaskAdd
        AddHandler mDownManager.OnTaskAdd, AddressOf OnTaskAdd
        AddHandler mDownManager.OnTaskStart, AddressOf OnTaskStart
    End Sub

    ''' <summary>
    ''' With blnInsertBegin, each item is inserted at index 0, so the list A, B, C ends up as rows
    ''' C, B, A above the existing rows. The list itself is not changed.
    ''' </summary>
    Public Sub AddDownloadTask(ByRef listTask As List(Of DataTransferEventArgs),
                               Optional blnInsertBegin As Boolean = False, Optional blnLoadFronDB As Boolean = False)

        For Each item In listTask

            AddDownloadTaskByItem(item, If(blnInsertBegin, 0, -1), blnLoadFronDB:=blnLoadFronDB)
        Next
    End Sub

    ''' <summary>
    ''' The task name is the file-name part of item.Value's DestinationPath. A row added at the end
    ''' is moved to the given index when index is 0 or more.
    ''' </summary>
    Private Sub AddDownloadTaskByItem(item As DataTransferEventArgs, Optional index As Integer = -1, Optional blnLoadFronDB As Boolean = False)

        ' Identity comparison: a task that shares an InstallArgs object with a task that already
        ' has a row is ignored. A task whose InstallArgs is Nothing matches any row whose task
        ' also has Nothing, so it gets no row of its own.
        Dim blnUpdateHandle As Boolean = GetRowByInstallArgs(item.InstallArgs) IsNot Nothing
        If blnUpdateHandle Then Return
        Dim row As DataGridViewRow = dgvTask.Rows(dgvTask.Rows.Add(GetTaskName(item.Value), New tbProgressBar(), TranslationService.Translate(item.Status), item.Destination))
        row.Tag = item
        If index >= 0 Then
            dgvTask.Rows.Remove(row)
            dgvTask.Rows.Insert(index, row)
        End If
        AddHandler item.OnProgress, AddressOf OnTaskUpdate
        AddHandler item.OnStatusChanged, AddressOf OnTaskUpdate
        ' What the transfer did before its row was there shows at once.
        OnTaskUpdate(Nothing, item)
    End Sub


    ''' <summary>
    ''' The device's task manager is queried on the thread that raised the event. mLstSoftID is only
    ''' changed inside the delegate, which runs on the UI thread.
    ''' </summary>
    Private Sub OnCombineSingling(sender As Object, e As MultiThreadDownloadEventArgs)
        Dim mIsDownloading As Boolean = mDevice.TaskManager.CheckTaskExist(e.CombineArgs.InstallArgs.AppId)
        BeginInvoke(CType(Sub()
                              e.Cancel = mIsDownloading
                              If Not mIsDownloading Then
                                  mLstSoftID.Add(e.CombineArgs.InstallArgs.AppId)
                              End If
                          End Sub, MethodInvoker))

    End Sub

    ''' <summary>
    ''' Runs on the raising thread with no BeginInvoke, so it touches only the item and never the
    ''' grid.
    ''' </summary>
    Private Sub OnTaskStart(sender As Object, item As MultiThreadDownloadItem)
        '配置开始时间
        item.CombineArgs.LastProcessTime = Date.Now
        item.Status = TaskState.Processing
    End Sub

    ''' <summary>
    ''' BeginInvoke posts the row creation to the form's thread. The form's handle must already
    ''' exist when the manager raises this event.
    ''' </summary>
    Private Sub OnTaskAdd(sender As Object, item As DataTransferEventArgs)
        BeginInvoke(CType(Sub() AddDownloadTaskByItem(item), MethodInvoker))
    End Sub

    ''' <summary>
    ''' Byte counts come from the destination file's length on disk. For a 512,000-byte file with a
    ''' TotalSize of 1,024,000, the bar shows 512000*100\1024000 = 50. Math.Min caps it at 100 if
    ''' the file grows past TotalSize. A TotalSize of 0 leaves the bar unchanged. If the file does
    ''' not exist yet, only the status text is updated.
    ''' </summary>
    Public Sub OnTaskUpdate(sender As Object, item As DataTransferEventArgs)
        BeginInvoke(CType(Sub()
                              Dim row As DataGridViewRow = GetRowByInstallArgs(item.InstallArgs)
                              If row Is Nothing Then Return
                              row.Cells("Status").Value = TranslationService.Translate(item.Status)
                              If Not File.Exists(item.Destination) Then Return
                              Dim lngDone As Long = New FileInfo(item.Destination).Length
                              row.Cells("Download").Value = lngDone & " B"
                              If item.TotalSize > 0 Then CType(row.Cells("progress").Value, tbProgressBar).Value = CInt(Math.Min(100, lngDone * 100 \ item.TotalSize))
                              ' The cell value is the tbProgressBar object stored when the row was
                              ' added. Changing that object's Value does not make the grid
                              ' repaint, so the cell is invalidated explicitly.
                              dgvTask.InvalidateCell(row.Cells("progress"))
                          End Sub, MethodInvoker))
    End Sub

    Private Sub OnTaskDelete(sender As Object, item As MultiThreadDownloadItem)

    End Sub

    Public Sub OnDownloading(sender As Object, e As DataTransferEventArgs)

    End Sub

    ''' <summary>
    ''' A task whose Value is Nothing is treated as a success, and its row is removed.
    ''' </summary>
    Public Sub OnDownloaded(sender As Object, e As DataTransferEventArgs)
        BeginInvoke(CType(Sub()
                              Dim row As DataGridViewRow = GetRowByInstallArgs(e.InstallArgs)
                              If row Is Nothing Then Return
                              ' A failed download keeps its row, with its error in Data.
                              If e.Value IsNot Nothing AndAlso e.Value.InstallState = InstallState.Failed Then
                                  row.Cells("Status").Value = TranslationService.Translate(DownloadState.Failed)
                              Else
                                  RemoveOneRow(e)
                              End If
                          End Sub, MethodInvoker))
    End Sub

    '停止
    Private Function ToStoped(row As DataGridViewRow, item As DataTransferEventArgs) As String

        Return Nothing
    End Function

    ''' <summary>
    ''' Runs on the UI thread. OnDownloaded calls it only after finding the task's row.
    ''' </summary>
    Public Sub RemoveOneRow(args As DataTransferEventArgs)
        dgvTask.Rows.Remove(GetRowByInstallArgs(args.InstallArgs))
    End Sub

    'DownloadManager 的task数目
    Public ReadOnly Property TaskCount As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property HasTransfering As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub RemoveRow(intIndex As Integer)

    End Sub


    Private Sub OnIconDownloaded(sender As Object, item As MultiThreadDownloadItem)

    End Sub

    Private Function GetIconImage(item As MultiThreadDownloadItem) As Image

        Return Nothing
    End Function

    Public Sub OnTaskHasDownloadSucceed(sender As Object, item As MultiThreadDownloadItem)

    End Sub

    Private Function FormatDuration(timeSeconds As Integer) As String

        Return Nothing
    End Function

    Private Function GetTaskCountByStatus() As TaskCountByStatus
        Return GetTaskCountByStatus(dgvTask.Rows.Cast(Of DataGridViewRow).ToList())
    End Function


    '用当前List里的状态数目,更新左侧菜单的统计
    Private Function GetTaskCountByStatus(rows As List(Of DataGridViewRow)) As TaskCountByStatus

        Return Nothing
    End Function

    Private Function GetAllTaskCountByStatus() As TaskCountByStatus
        Dim lstRows As List(Of DataGridViewRow)
        '全部
        lstRows = dgvTask.Rows.Cast(Of DataGridViewRow).ToList()

        Return GetTaskCountByStatus(lstRows)
    End Function

    Private Function GetAllTaskCount() As Integer

        Return 0
    End Function

    Private Sub UpdateParentTreeCount()

    End Sub

    ''' <summary>
    ''' A DestinationPath of C:\dl\app.apk gives the name app.apk.
    ''' </summary>
    Private Function GetTaskName(info As MultiThreadDownloadItemInfo) As String
        Return Path.GetFileName(info.DestinationPath)
    End Function

    Private Function GetGroupTemplate() As Object()

        Return Nothing
    End Function

    '记录当前表里有几个下载中的任务,返回Datagridview
    Private Function GetDownloadRows() As List(Of DataGridViewRow)

        Return dgvTask.Rows.Cast(Of DataGridViewRow).ToList()
    End Function

    '建立当前表里的Row与任务项的 对应关系 返回对应Row
    Private Function GetRowByInstallArgs(args As InstallArgs) As Object

        Return dgvTask.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(row) TryCast(row.Tag, DataTransferEventArgs)?.InstallArgs Is args)
    End Function


    Private Sub ChangeMenuButtonState()

    End Sub

    Private Sub ChangeMenuButtonState(taskCount As TaskCountByStatus)

    End Sub


    '根据 具体状态的数目 ,调整是否 可开始(Start)、可暂停(Pause)、可删除(Delete)
    Private Sub ChangeMenuButtonState(blnStart As Boolean, blnPause As Boolean, blnDelete As Boolean)

    End Sub

    '判断该任务项是否处于 (正在 销毁任务 or 对方文件不存在)
    Private Function CheckArgsProcessing(item As InstallArgs) As Boolean

        Return True
    End Function

    Private Sub GotoAppDetail(row As DataGridViewRow)

    End Sub

#End Region


End Class
