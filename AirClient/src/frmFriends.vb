' Shows the account's friends as rows in a grid and lets the user add, remove and send files to
' them. The constructor builds the grid through InitGridView and stores it in mDgvContact, which
' every row lookup, insert and removal then uses. When the form is shown, RefreshFriend loads the
' friend list from DesktopCachedData.Instance.AirSocket and rebuilds the grid, with one contact
' row per AccountID. Deleting a row removes the friend on a background thread and then removes the
' row on the UI thread. Dropping files on a friend's row sends them to that friend's DummyDevice.
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation

Public Class frmFriends

#Region " 成员变量/事件等 "
    Private mIsAddRow As Boolean
    ''' <summary>
    ''' The one grid this form works on. It is assigned in the constructor before the form can be
    ''' shown, so RefreshFriend and the lookups can rely on it being set.
    ''' </summary>
    Private mDgvContact As tbDataGridViewEx

    ''' <summary>
    ''' 空的好友，用于界面设置状态
    ''' </summary>
    Private mEmptyFriend As frmNeighborInfo

    ''' <summary>
    ''' 好友界面正在显示中，翻译各页面时要翻译该页面
    ''' </summary>
    Private mShowFriend As Boolean

    ''' <summary>
    ''' 表示好友页面正在以airmirror的模式显示
    ''' </summary>
    Private mIsAirMirror As Boolean

    ''' <summary>
    ''' 是否显示我的设备。
    ''' </summary>
    Private mShowMyDevices As Boolean
    Private mucNoBindingDevice As ucNoBindingDevice
    Private mCurrentState As AirMsgType

    ''' <summary>
    ''' 选择行发生变化
    ''' </summary>
    Public Event OnSelectionChange As EventHandler(Of AirEventArgs)
    Public Event OnDeviceChange As EventHandler(Of AirEventArgs)

    ''' <summary>
    ''' 拖动文件到设备DataGridView
    ''' </summary>
    Public Event OnDeviceDragEnter As EventHandler(Of DragEventArgs)
    Public Event OnDeviceDragDrop As EventHandler(Of DragEventArgs)
    Public Event OnDeviceDragLeave As EventHandler(Of EventArgs)
    Public Event OnCancelTransfer As EventHandler(Of EventArgs)
    ''' <summary>
    ''' Shared, so every instance of this form reads and changes the same counter, which starts at
    ''' 1.
    ''' </summary>
    Private Shared mUpdateCount As Long = 1 '记录更新的次数，

    ''' <summary>
    ''' 是否可以显示选中时未读数字。防止选中后，又去到ucSendMsg页面时，不去更改，否则不会统计未读到问题。
    ''' </summary>
    Public CanShowSelctionUnread As Boolean

    Public ReadOnly Property SelectedDevice As AirDevice
        Get
            Return Nothing
        End Get
    End Property
#End Region


#Region " 构造函数 "
    ''' <summary>
    ''' InitializeComponent has to run before InitGridView, because InitGridView adds the new grid
    ''' to pnlDgv, which the designer code creates. blnShowFriend is passed ByRef, but the
    ''' constructor only reads it.
    ''' </summary>
    Public Sub New(user As AirUser, ByRef blnShowFriend As Boolean, blnShowMyDevices As Boolean, blnIsAirMirror As Boolean)

        '此调用是设计器所必需的。
        InitializeComponent()

        '在 InitializeComponent() 调用之后添加任何初始化。
        mShowFriend = blnShowFriend
        mIsAirMirror = blnIsAirMirror
        mShowMyDevices = blnShowMyDevices
        mCurrentState = -1
        ResColor = FiColorTable.LightColor
        mTextColor = ColorTranslator.FromHtml("#000000")
        mDgvContact = InitGridView()
        InitControls()
    End Sub
#End Region


#Region " 初始化控件 "
    Private mIsInFloating As Boolean
    Private mRowHeight As Integer
    Private mTextColor As Color
    Private ResColor As FiColorTable

    Protected Overrides Sub InitControls()
    End Sub
#End Region

    Dim mCanSendData As Boolean

    Private Sub AddFriendToRecentTransferList()
    End Sub

    Protected Overrides Sub SetInterface()
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
    End Sub

    ''' <summary>
    ''' The base call comes first so the Shown event still fires. The friend list is loaded only
    ''' after that, once the grid built in the constructor is on screen.
    ''' </summary>
    Protected Overrides Sub OnShown(e As EventArgs)
        MyBase.OnShown(e)
        RefreshFriend()
    End Sub

    Private Sub InitSpecialRow()
    End Sub


    ''' <summary>
    ''' Builds the contact grid without row or column headers, wires its mouse, selection and drag
    ''' handlers, and places it in pnlDgv. The caller stores the returned grid in mDgvContact.
    ''' </summary>
    Private Function InitGridView() As tbDataGridViewEx
        '初始化datagridview
        Dim dgv As New tbDataGridViewEx With {
            .Dock = DockStyle.Fill,
            .ScrollHeight = mRowHeight,
            .BorderStyle = BorderStyle.None,
            .ColumnHeadersVisible = False,
            .RowHeadersVisible = False
        }



        AddHandler dgv.MouseEnter, AddressOf dgv_MouseEnter

        AddHandler dgv.SelectionChanged, AddressOf mDgvContact_SelectionChanged
        ' The grid raises DragEnter and DragDrop only when AllowDrop is True, so file drops on
        ' friend rows depend on this line.
        dgv.AllowDrop = True
        AddHandler dgv.DragEnter, AddressOf dgvDevice_DragEnter
        AddHandler dgv.DragDrop, AddressOf dgvDevice_DragDrop
        pnlDgv.Controls.Add(dgv)

        Return dgv
    End Function

    Private Sub dgv_MouseEnter(sender As Object, e As EventArgs)
    End Sub

#Region " 好友DataGridView事件 "
    Public Sub mDgvContact_SelectionChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub mDgvDevice_CurrentCellChanged(sender As Object, e As DataGridViewCellEventArgs)
    End Sub

    '显示行为选中状态
    Private Sub ShowRowSelected(dgv As tbDataGridViewEx)
    End Sub

    ''' <summary>
    ''' Inserts a header row named groupText at inInsertIndex, and the rows from that index onward
    ''' shift down by one.
    ''' </summary>
    Private Sub AddGroup(dgv As tbDataGridViewEx, groupText As String, inInsertIndex As Integer, Optional blnCanRefresh As Boolean = False)
        Dim row As New tbDataGridViewGroupRow() With {.GroupName = groupText}
        dgv.InsertRow(row, inInsertIndex)
    End Sub

    ''' <summary>
    ''' hasSelectedRow is True whenever any row is selected, even when the result is Nothing. This
    ''' lets a caller tell "no selection" apart from a selected row that is not a contact row, such
    ''' as a group header.
    ''' </summary>
    Private Function GetSelectedContact(dgv As tbDataGridViewEx, ByRef hasSelectedRow As Boolean) As AirFriend
        '返回选中行的者的库存中的bean
        If dgv.SelectedRows Is Nothing OrElse dgv.SelectedRows.Count <= 0 OrElse dgv.SelectedRows(0) Is Nothing Then
            hasSelectedRow = False
            Return Nothing
        End If

        hasSelectedRow = True
        ' The match is on the exact runtime type, so a row of a type derived from
        ' tbDataGridViewContactRow falls to Case Else and gives Nothing.
        Select Case dgv.SelectedRows(0).GetType()
            Case GetType(tbDataGridViewContactRow)
                Dim row As tbDataGridViewContactRow = dgv.SelectedRows(0)
                Return GetContactFromRow(row)

            Case Else
                Return Nothing
        End Select

    End Function

    Private Function GetContactFromRow(row As tbDataGridViewContactRow) As AirFriend
        Return row.PhoneFriend
    End Function

    ''' <summary>
    ''' 选中某个行
    ''' </summary>
    ''' <param name="intIndex">行号</param>
    Public Sub SelectFriend(intIndex As Integer)
    End Sub

    Public Sub SelectDeviceInAirMirror(intIndex As Integer)
    End Sub

    Public Sub SelectFriend(currentFriend As AirDevice)
    End Sub

    ''' <summary>
    ''' Any row already showing a friend with the same AccountID is removed first, so each friend
    ''' appears at most once. The new row gets a white background and a delete handler.
    ''' </summary>
    Private Sub AddFriend(dgv As tbDataGridViewEx, item As AirFriend, inInsertIndex As Integer)
        Dim mRow As tbDataGridViewContactRow = GetRowFromFriend(item)
        If mRow IsNot Nothing Then
            dgv.RemoveRow(mRow)
        End If

        mRow = New tbDataGridViewContactRow(item)
        mRow.BackColor = ColorTranslator.FromHtml("#FFFFFF")
        ' With this handler, the row's delete action reaches row_DeleteEvent, which starts the
        ' background removal of the friend.
        AddHandler mRow.DeleteEvent, AddressOf row_DeleteEvent

        dgv.InsertRow(mRow, inInsertIndex)
    End Sub


    ''' <summary>
    ''' Works like AddFriend, but the new row goes directly below the group row at intGroupIndex.
    ''' For example, a group at index 0 puts the device at index 1. No delete handler is attached.
    ''' </summary>
    Private Sub AddDevice(dgv As tbDataGridViewEx, item As AirDevice, intGroupIndex As Integer)
        Dim mRow As tbDataGridViewContactRow = GetRowFromDevice(item)
        If mRow IsNot Nothing Then
            dgv.RemoveRow(mRow)
        End If

        mRow = New tbDataGridViewContactRow(item)
        mRow.BackColor = ColorTranslator.FromHtml("#FFFFFF")

        dgv.InsertRow(mRow, intGroupIndex + 1)

    End Sub

    Private Sub OnDeviceStatusChanges(sender As Object, e As AirDeviceStatusArgs)
    End Sub


    ''' <summary>
    ''' 加一行到底下
    ''' </summary>
    ''' <param name="item"></param>
    Public Sub AddRowToBottom(item As AirFriend)
        AddRowToBottom(item, -1)
    End Sub

    Public Sub AddRowToBottom(item As AirFriend, intUpdateCount As Integer)
        ' Rows.Count is read before AddFriend runs, and that count is used as the insert position,
        ' which puts the row after the current last row.
        AddFriend(mDgvContact, item, mDgvContact.Rows.Count)
    End Sub

    Public Sub AddRowToBottom(item As AirDevice)

    End Sub

    Private Function GetRowFromFriend(targetFriend As AirFriend) As tbDataGridViewContactRow
        ' Rows are matched by AccountID rather than by object reference, so a freshly loaded
        ' AirFriend still finds the row made for an earlier object. Rows without a PhoneFriend are
        ' skipped.
        Return mDgvContact.Rows.OfType(Of tbDataGridViewContactRow)().FirstOrDefault(Function(r) r.PhoneFriend IsNot Nothing AndAlso r.PhoneFriend.AccountID = targetFriend.AccountID)
    End Function

    Private Function GetRowFromDevice(targetFriend As AirDevice) As tbDataGridViewContactRow

        Return Nothing
    End Function

    Private Sub RemoveRow(row As tbDataGridViewContactRow)
        mDgvContact.RemoveRow(row)
    End Sub

    ''' <summary>
    ''' 隐藏行loading
    ''' </summary>
    ''' <param name="row"></param>
    Private Sub HideRowLoading(row As tbDataGridViewContactRow)

    End Sub

    ''' <summary>
    ''' 置顶好友行
    ''' </summary>
    ''' <param name="dev"></param>
    Public Sub TopRow(dev As AirDevice)


    End Sub

    Public Function GetDeviceByMousePos(pos As Point) As AirDevice
        Return Nothing
    End Function

    ''' <summary>The friend of the row under the point (screen coordinates), if any.</summary>
    Public Function GetFriendByPos(pos As Point) As AirFriend
        ' DataGridView.HitTest works in client coordinates, so the screen point is converted
        ' first. HitTest gives RowIndex -1 when the point is not over a row, for example in the
        ' empty area below the last row.
        Dim pt As Point = mDgvContact.PointToClient(pos)
        Dim intRow As Integer = mDgvContact.HitTest(pt.X, pt.Y).RowIndex
        ' TryCast turns a non-contact row, such as a group header, into Nothing instead of
        ' throwing.
        Return If(intRow < 0, Nothing, TryCast(mDgvContact.Rows(intRow), tbDataGridViewContactRow)?.PhoneFriend)
    End Function

#End Region

    Public Sub UpdateFileTransferProgress(aFriend As AirFriend, intProgress As Integer, strSpeed As String, intTotalCount As Integer, intCurrentIndex As Integer)


    End Sub

    Public Sub EndTransferFile(aFriend As AirFriend)

    End Sub

    Public Sub TransferFileFailed(aFriend As AirFriend)

    End Sub


    Private Sub OnCancel(sender As Object, e As EventArgs)

    End Sub

    Public Sub UpdateFileTransferTaskCount(aFriend As AirFriend, intTotalCount As Integer, intCurrentIndex As Integer, blnHasFileTransfering As Boolean)

    End Sub

#Region " dgvDevice事件 "
    Private Sub dgvDevice_DragEnter(sender As Object, e As DragEventArgs)
        ' Only file drops are accepted, with a copy effect. For any other data the effect is left
        ' as it was, so the grid does not signal a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>The files dropped on a friend go to the friend's main phone.</summary>
    Private Sub dgvDevice_DragDrop(sender As Object, e As DragEventArgs)
        ' e.X and e.Y are screen coordinates, which is the form GetFriendByPos expects.
        Dim aFriend As AirFriend = GetFriendByPos(New Point(e.X, e.Y))
        If aFriend IsNot Nothing AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then frmSendFilesPopup.Send(aFriend.DummyDevice, e.Data.GetData(DataFormats.FileDrop))
    End Sub

    Private Sub dgvDevice_DragLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub tmrDragAndDrop_Tick(sender As Object, e As EventArgs)
    End Sub

    Private Sub dgvDevice_CellMouseLeave(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnOpenFile(sender As Object, e As EventArgs)
    End Sub

#End Region

    Private Sub OnRefreshDevice(sender As Object, e As EventArgs)
    End Sub

    Private Sub ThreadRefreshDevices()

    End Sub

    Public Sub AddRecentTransferDevice(dev As AirDevice, blnForceTop As Boolean, blnCanSelectDevcie As Boolean)
    End Sub

    Public Sub SaveRecentSessionInfo()
    End Sub

    Private Sub OnBackup(dev As AirDevice, type As AirCloudType, cloud As AirCloud)


    End Sub

    ''' <summary>Asks for the mail of the account to make a friend, then lists the friends again.</summary>
    Private Sub btnAddFriends_Click(sender As Object, e As EventArgs) Handles btnAddFriends.Click
        ' InputBox returns an empty string when the user cancels. After Trim, whitespace-only
        ' input also counts as empty, and the method returns without calling the socket.
        Dim strMail As String = InputBox("Mail of the friend's account", btnAddFriends.Text).Trim()
        If strMail = "" Then Return
        ' Only a WebException is caught and logged. Execution still reaches RefreshFriend, so the
        ' list is reloaded whether or not the add succeeded.
        Try
            DesktopCachedData.Instance.AirSocket.AddFriend(strMail)
        Catch ex As Net.WebException
            Logger.WriteLine(ex)
        End Try
        RefreshFriend()
    End Sub

    Private Sub OnAddFriendClose(sender As Object, e As EventArgs)


    End Sub

    Private Sub row_DeleteEvent(sender As Object, e As EventArgs)
        ' The network call runs on a background thread so the UI thread is not held up. The row
        ' that raised the event is passed as the thread argument. IsBackground lets the process
        ' exit while the call is still pending.
        Call New Threading.Thread(AddressOf ThreadRemoveFriend) With {.IsBackground = True}.Start(sender)
    End Sub

    ''' <summary>The friend of the row is removed from the account, then its row from the list.</summary>
    Private Sub ThreadRemoveFriend(obj As Object)
        ' The Object argument is assigned to the row type by implicit conversion. It is always the
        ' row passed in by row_DeleteEvent.
        Dim row As tbDataGridViewContactRow = obj
        Try
            DesktopCachedData.Instance.AirSocket.RemoveFriend(row.PhoneFriend)
            ' Grid rows belong to the UI thread, so the removal is posted there with BeginInvoke.
            ' If RemoveFriend throws a WebException, this line is skipped and the row stays in the
            ' list.
            Me.BeginInvoke(Sub() RemoveRow(row))
        Catch ex As Net.WebException
            Logger.WriteLine(ex)
        End Try
    End Sub

    Public Sub OnFriendChanged(sender As Object, e As AirFriendArgs)
    End Sub

    Public Sub mDeviceControl_OnPhotoLoaded(sender As Object, e As EventArgs)


    End Sub

    Private Sub SetPic(dev As AirDevice, conMsg As AirDevice)


    End Sub


    Private Sub ShowDragAndDropPanel()
    End Sub

    Private Sub HideDragAndDropPanel()
    End Sub

    Private Sub OnUnreadChanged(sender As Object, e As AirUnreadMsgArgs)
    End Sub

    Private Sub OnTotalUnreadChanged(sender As Object, e As AirUnreadMsgArgs)

    End Sub


    Private Sub OnSystemNotificationUnreadChanged(sender As Object, e As AirUnreadMsgArgs)
    End Sub
    ''' <summary>
    ''' 设置角标
    ''' </summary>
    ''' <param name="intNumber"></param>
    Public Sub SetDeviceBadgeNumber(dev As AirDevice, intNumber As Integer)

    End Sub

    Public Sub SetNeibourBadgeNumber(intNumber As Integer)

    End Sub


    Public Sub RefreshFriend()
        Try
            ' The friends are loaded before the grid is cleared. If LoadFriends throws a
            ' WebException, the rows already shown stay untouched.
            Dim lstFriends As List(Of AirFriend) = DesktopCachedData.Instance.AirSocket.LoadFriends()
            mDgvContact.Rows.Clear()
            ' Each friend is appended in the order the list holds them. Because AddFriend drops
            ' any earlier row with the same AccountID, a duplicate in the list ends up as a single
            ' row.
            For Each item As AirFriend In lstFriends
                AddRowToBottom(item)
            Next
        Catch ex As Net.WebException
            Logger.WriteLine(ex)
        End Try
    End Sub
    Private Sub OnChangeDevice(sender As Object, e As AirEventArgs)
    End Sub

    Private Sub picWebLoading_SizeChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub lblDragAndDrop_Resize(sender As Object, e As EventArgs)
    End Sub

    Private Sub lblDragAndDrop_DragEnter(sender As Object, e As DragEventArgs)
    End Sub

    Private Sub lblDragAndDrop_DragDrop(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub lblDragAndDrop_DragLeave(sender As Object, e As EventArgs)

    End Sub
    Private Sub pnlDragAndDrop_Click(sender As Object, e As EventArgs)
    End Sub

    Public Sub SelectNoDeviceRow()
    End Sub

    Public Sub EnsureHomePageVisible()
    End Sub

    Public Sub GoToHomePage()
    End Sub

    Public Sub GoToNearby()
    End Sub

    Public Sub GoToSystemNotification()
    End Sub

    Public Sub GoToUSB()
    End Sub

    Private Sub OnCallBack(sender As Object, e As AirEventArgs)
    End Sub

    Public Sub SetAirMirrorConnectStatus(dev As AirDevice, blnIsConnected As Boolean)
    End Sub


End Class
