' Implements a WinForms control that lists fixed navigation entries and connected devices in a
' grid, and reports the user's choice through events. Construction goes through InitNew, which
' builds the grid only in AirMirror mode. InitDataGridTop adds tagged rows for home page, email,
' nearby, friends, notifications and USB. It then appends one contact row per device from the
' shared device manager and keeps the list in step with add, remove and status events. Rows are
' matched by device serial number throughout, and entering a row raises OnDeviceChange with either
' the device or the special row's tag.
Imports Helper
Imports System.IO
Imports System.Drawing.Drawing2D
Imports Timer = System.Windows.Forms.Timer
Imports quameVik.Android

Public Class AirDeviceControl
    Private mucNoBindingDevice As ucNoBindingDevice
    Private mNoDeviceInfoInFloating As frmFloatingEmptyGuide

#Region "Members"

    Private mShowNearby As Boolean '是否显示“附近”页

    Property ShowNearby As Boolean

    Private mSearching As frmNeighborInfo 'Nearby-寻找附近
    Private mBonjourInfo As frmNeighborInfo 'Nearby-请安装bonjour
    Private mFailStartBonjour As frmNeighborInfo 'Nearby-初始化服务失败
    Private mFriend As frmFriends

    ''' <summary>
    ''' 显示在最上面的行数-用来记录当某行显示在置顶时，总共有几行在上面
    ''' </summary>
    ''' <remarks></remarks>
    Private mInTopHeight As Integer

    Private mFindNebourDevices As AirNearbyDevices

    ''' <summary>
    ''' Set once in InitNew. It must be ready before InitSpecialRow runs, since that method reads
    ''' each fixed row's caption from it.
    ''' </summary>
    Private mLanguage As quameVik.CoreFoundation.LanguageInterface

#End Region
#Region "Tool items"
    '顶部工具栏
    Private mSelectedView As quameVik.Components.tbRadioButton
    '我的设备
    Private mMyDeviceBtn As quameVik.Components.tbRadioButton
    '附近
    Private mNearbourDeviceBtn As quameVik.Components.tbRadioButton
    '好友
    Private mFriendBtn As quameVik.Components.tbRadioButton
#End Region
#Region "Mangement devices in current software"

    '用于在用户增加或减少设备时通知WindowsMDS处理
    Public Event OnDeviceChange As EventHandler(Of AirEventArgs)

    '鼠标拖动文件到某设备上方时
    Public Event OnDeviceDragEnter As EventHandler(Of DragEventArgs)

    '鼠标拖动文件到某设备上并松开时
    Public Event OnDeviceDragDrop As EventHandler(Of DragEventArgs)

    '鼠标拖动文件到某设备上离时
    Public Event OnDeviceDragLeave As EventHandler(Of EventArgs)

    '取消正在传输的单/多个文件
    Public Event OnCancelTransfer As EventHandler(Of EventArgs)

#End Region
#Region "Member"
    '是否初始化过
    Private mHasInit As Boolean

    Private mShowFriend As Boolean

    ''' <summary>
    ''' When False, entering a row raises no OnDeviceChange, so the grid can still move its current
    ''' row without notifying listeners.
    ''' </summary>
    Property EnableSelectDevice As Boolean = True


    Private mShowMyDevice As Boolean

    ''' <summary>
    ''' 是否是Airmirror
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsAirMirror As Boolean

    Public Property tbAllowDrop As Boolean = True

    ''' <summary>
    ''' 可否发送点击数据
    ''' </summary>
    ''' <remarks></remarks>
    Private mCanSendClickData As Boolean

    ''' <summary>
    ''' Shared, so a single counter serves every instance of the control. It starts at 1, not 0.
    ''' </summary>
    Private Shared mUpdateCount As Long = 1 '每发一定次数数据后通知，在通知结束后，将这个值清空

    ''' <summary>
    ''' One System.Timers timer shared by all instances. Its Elapsed event is raised on a
    ''' thread-pool thread unless a synchronizing object is set, so handlers that touch controls
    ''' must marshal to the UI thread.
    ''' </summary>
    Private Shared tmrSendDeviceCount As New System.Timers.Timer

    Private Shared mHasSendDeviceData As Boolean = False

#End Region
#Region "Friends"
    Private mFriendType As AirMsgType
#End Region
#Region "Public E&M"
    ''' <summary>
    ''' Read-only to callers. Only code inside the control can change mState.
    ''' </summary>
    Public ReadOnly Property State As AirDeviceControlState
        Get
            Return mState
        End Get
    End Property

    Public Sub HideTitle()

    End Sub

    Private mShowUnreadOnSelection As Boolean '在选择设备时是否显示未读消息
#End Region
    Private mIsDraging As Boolean '是否正在拖动文件到设备上

    Private mPushTitle As frmPushReconnectTitle

    Private mCanShowTitle As Boolean '可以显示title
    Private mCanShowPushTitle As Boolean '可以显示push 连接title;
    Private mCanShowModuleTitle As Boolean '能显示模式title选项

    Private mIsinFloating As Boolean

    Private mState As AirDeviceControlState

    Private blnAllChecked As Boolean
    Private mTdStartBonjour As System.Threading.Thread
    ''' <summary>
    ''' Timer is the Windows Forms timer through the import alias, so Tick runs on the UI thread,
    ''' unlike tmrSendDeviceCount.
    ''' </summary>
    Private tmrSearching As Timer
    Private mSearchingTip As Integer
    Private lblMessage As Label
    Private mOriginWidth As Integer
#Region "Init"

#Region "Construtor"


    ''' <summary>
    ''' Every constructor overload delegates to InitNew. blnIsAirMirror defaults to False, and
    ''' without it no device grid is built.
    ''' </summary>
    Sub New(user As AirUser, strModelName As String, mShowNearby As Boolean, blnShowFriend As Boolean, blnShowMyDevice As Boolean, Optional blnIsAirMirror As Boolean = False)
        InitNew(user, strModelName, blnIsAirMirror)
    End Sub

    Sub New(user As AirUser, strModelName As String, mShowNearby As Boolean, blnShowFriend As Boolean, blnShowMyDevice As Boolean, blnIsInFloating As Boolean, blnIsAirMirror As Boolean)
        InitNew(user, strModelName, blnIsAirMirror)
    End Sub

    Sub New(user As AirUser, strModelName As String, Optional blnIsAirMirror As Boolean = False)
        InitNew(user, strModelName, blnIsAirMirror)
    End Sub

    Sub New(user As AirUser, strModelName As String, blnIsInFloating As Boolean, blnIsAirMirror As Boolean)
        InitNew(user, strModelName, blnIsAirMirror)
    End Sub

    ''' <summary>
    ''' Order matters here. InitializeComponent must create the control's parts before the grid is
    ''' added to Controls, and mLanguage must be set before InitDataGridTop because InitSpecialRow
    ''' looks up captions through it.
    ''' </summary>
    Public Sub InitNew(user As AirUser, strModelName As String, blnIsAirMirror As Boolean)

        InitializeComponent()
        mLanguage = quameVik.CoreFoundation.LanguageInterface.GetInstance()
        mIsAirMirror = blnIsAirMirror
        ' The grid and its device subscriptions exist only in AirMirror mode. In other modes
        ' mDgvDevice stays unset, which is why the selection methods use ?. on it.
        If mIsAirMirror Then InitDataGridTop()
    End Sub

    Private Sub AddFriend(dgv As tbDataGridViewEx, item As AirFriend, inInsertIndex As Integer)

    End Sub

#End Region


#End Region

    '在需要拖放手机文件到电脑的情况下，打开拖放界面
    Private Sub ShowDragAndDropPanel()

    End Sub

    '隐藏拖放界面
    Private Sub HideDragAndDropPanel()

    End Sub

    '好友状态变化时
    Public Sub OnFriendChanged(sender As Object, e As AirFriendArgs)


        Dim targetRow As tbDataGridViewContactRow = Me.GetRowFromFriend(e.Friend)
        Select e.Type

            Case AirFriendsChangeType.State
                '修改好友未读消息
        End Select

    End Sub


    ''' <summary>
    ''' Rebuilds a friend from a row. The name comes from Value1, and Value2Text holds model, id and
    ''' platform separated by '|'. For example, "M1|7|Android" gives Model "M1", Id "7" and Platform
    ''' "Android".
    ''' </summary>
    Private Function GetContactFromRow(row As tbDataGridViewContactRow) As AirFriend
        Dim senderContact As New AirFriend With {.Name = row.Value1}
        ' Fewer than three parts makes splitInfo(1) or splitInfo(2) throw
        ' IndexOutOfRangeException. Extra parts after the third are ignored.
        Dim splitInfo() As String = row.Value2Text.Split("|"c)

        senderContact.Model = splitInfo.First()
        senderContact.Id = splitInfo(1)
        senderContact.Platform = splitInfo(2)

        Return senderContact
    End Function

    Private Function GetRowFromFriend(targetFriend As AirFriend) As tbDataGridViewContactRow
        Return Nothing
    End Function

    ''' <summary>
    ''' 计数器通知发送数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tmrSendDeviceCount_Elapsed(sender As Object, e As System.Timers.ElapsedEventArgs)

    End Sub

#Region "Device"

    ''' <summary>
    ''' Fill-docked, single-selection, read-only grid. RowEnter fires whenever a row becomes
    ''' current, whether by mouse, keyboard or code, so programmatic selection also reaches the
    ''' OnDeviceChange handler.
    ''' </summary>
    Private Function InitDeviceGridView(strName As String) As tbDataGridViewEx
        Dim dgv As New tbDataGridViewEx(Nothing, Nothing) With {.Name = strName, .Dock = DockStyle.Fill, .MultiSelect = False, .ReadOnly = True}
        AddHandler dgv.RowEnter, AddressOf mDgvDevice_CurrentCellChanged
        Return dgv
    End Function


    ''' <summary>
    ''' Special rows are inserted before any device, so they always occupy grid rows 0 to 5, and
    ''' every device row is appended after them.
    ''' </summary>
    Private Sub InitDataGridTop()
        mDgvDevice = InitDeviceGridView("dgvDevice")
        Me.Controls.Add(mDgvDevice)
        InitSpecialRow()
        Dim mgr As AirDeviceManager = DesktopCachedData.Instance.AirSocket.DeviceController
        ' Device events are marshalled onto the control's thread with BeginInvoke. Notifications
        ' that arrive before the window handle exists are skipped, because BeginInvoke needs a
        ' handle. RowCount is read when the delegate runs, so the new row goes to the end.
        AddHandler mgr.OnAirDeviceAdded, Sub(dev) If Me.IsHandleCreated Then Me.BeginInvoke(Sub() AddDev(mDgvDevice, dev, mDgvDevice.RowCount))
        ' The 0 index is passed, but RemoveDev locates the row by serial number alone.
        AddHandler mgr.OnAirDeviceRemoved, Sub(dev) If Me.IsHandleCreated Then Me.BeginInvoke(Sub() RemoveDev(mDgvDevice, dev, 0))
        AddHandler DesktopCachedData.Instance.AirSocket.DeviceStatusChanges, AddressOf OnDeviceStatusChanges
        ' Existing devices are loaded after the handlers are attached. If an add event for the
        ' same device also arrives, AddDev's serial-number check keeps a second row from
        ' appearing.
        For Each dev As AirDevice In mgr.GetDevices()
            AddDev(mDgvDevice, dev, mDgvDevice.RowCount)
        Next
    End Sub

#Region "Switch device/Nearby/Friends button-1"

    Private Function CreateToolbarItem(ByVal pnlToolTemp As Panel, ByVal strName As String, ByVal strText As String, ByVal fntText As Font, _
                                       ByVal icon As Image, ByVal arrType() As Type, ByVal defaultSize As Size, _
                                       ByVal iconUncheck As Image, Optional ByVal iconReadOnly As Image = Nothing, _
                                       Optional ByVal menuClick As EventHandler = Nothing, Optional ByVal args As Object = Nothing, Optional ByVal blnIsMainItem As Boolean = True) As quameVik.Components.tbRadioButton

        Return Nothing

    End Function

    Private Sub ToolItem_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub ShowNearbyDevices()

    End Sub

    Private Sub StartBonjour()

    End Sub


    Private Sub tmrSearching_Tick(sender As Object, e As EventArgs)

    End Sub

    Private Sub ThreadStartBonjour()

    End Sub

    Private Sub ShowStartBonjourFailuer(strError As String)

    End Sub

    Private Sub mBonjour_AirNearbyDeviceChangedEvent(sender As Object, e As AirNearbyDevicesChangedEventArgs)

    End Sub


    Private Sub mBonjour_OnStartBonjour(sender As Object, e As EventArgs)

    End Sub

    Private Sub mBonjour_OnStopBonjour(sender As Object, e As EventArgs)

    End Sub

    Private Sub mBonjour_AirNearbyDeviceErrorEvent(sender As Object, e As AirNearbyDevicesErrorEventArgs)

    End Sub
#End Region

#Region "Select device"

    Private Sub InitSpecialRow()
        ' The array order fixes the row order. Each row's Tag keeps the untranslated key, which is
        ' later sent in OnDeviceChange and used by the GoTo methods. The visible text is the
        ' localized string for that key.
        For Each strView As String In {"HomePage", "SendbyEmail", "Nearby", "Friends", "SystemNotification", "USB"}
            Dim row As New DataGridViewRow With {.Tag = strView}
            row.CreateCells(mDgvDevice, mLanguage.GetString(strView))
            mDgvDevice.InsertRow(row, mDgvDevice.RowCount)
        Next
    End Sub

    ''' <summary>
    ''' The index counts contact rows only, skipping the special rows. With six special rows and two
    ''' devices, SelectDevice(0) picks grid row 6 and SelectDevice(1) picks grid row 7. Out-of-range
    ''' indexes are ignored, and a missing grid yields an empty list.
    ''' </summary>
    Public Sub SelectDevice(index As Integer)
        Dim rows As List(Of tbDataGridViewContactRow) = If(mDgvDevice?.Rows.OfType(Of tbDataGridViewContactRow).ToList(), New List(Of tbDataGridViewContactRow))
        If index >= 0 AndAlso index < rows.Count Then SelectRow(rows(index))
    End Sub

    Public Sub SelectDeviceInFileTransfer(index As Integer)

    End Sub

    Public Sub SelectDeviceInAirMirror(index As Integer)

    End Sub

    Public Sub SelectNearbyDevice(index As Integer)
    End Sub

    Public Function GetSelectedDevice() As AirDevice

        ' Returns Nothing when there is no grid, no current row, or the current row is a special
        ' row rather than a device row.
        Return TryCast(mDgvDevice?.CurrentRow, tbDataGridViewContactRow)?.Device

    End Function

    Public Sub SelectDevice(device As AirDevice)
        ' Matches by serial number. When no row matches, or the grid is missing, SelectRow
        ' receives Nothing.
        SelectRow(mDgvDevice?.Rows.OfType(Of tbDataGridViewContactRow).FirstOrDefault(Function(r) r.Device.SerialNumber = device?.SerialNumber))
    End Sub

    Public Sub UpdateFileTransferProgress(dev As quameVik.Android.AirDevice, intProgress As Integer, strSpeed As String, intTotalCount As Integer,
                                          intCurrentIndex As Integer, blnHasFileTransfering As Boolean, deviceType As quameVik.Android.AirDeviceStatus)


    End Sub

    Public Sub UpdateFileTransferTaskCount(dev As quameVik.Android.AirDevice, intTotalCount As Integer,
                                            intCurrentIndex As Integer, blnHasFileTransfering As Boolean, deviceType As AirDeviceControlState)

    End Sub

    Public Sub EndTransferFile(dev As quameVik.Android.AirDevice, deviceType As AirDeviceControlState)

    End Sub

    Public Sub TransferFileFailed(dev As quameVik.Android.AirDevice, deviceType As AirDeviceControlState)

    End Sub

    Public Sub TransferFileConnecting(dev As quameVik.Android.AirDevice, deviceType As AirDeviceControlState)


    End Sub


    Public Sub TransferFileFailed(dev As quameVik.Android.AirFriend)

    End Sub

    Public Sub UpdateFileTransferTaskCount(dev As quameVik.Android.AirFriend, intTotalCount As Integer,
                                                intCurrentIndex As Integer, blnHasFileTransfering As Boolean)

    End Sub

    Public Sub UpdateFileTransferProgress(aFriend As quameVik.Android.AirFriend, intProgress As Integer, strSpeed As String, intTotalCount As Integer,
                                          intCurrentIndex As Integer)

    End Sub


    Public Sub EndTransferFile(aFriend As quameVik.Android.AirFriend)

    End Sub

    Public Sub SelectNoDeviceRow()

    End Sub

    Public Sub EnsureHomePageVisible()
    End Sub

#Region "Add/remove devices"
    Private Sub AddNearbyDev(dgv As tbDataGridViewEx, ByVal dev As quameVik.Android.AirDevice, ByVal intGroupIndex As Integer)
    End Sub

    Private Sub AddDev(dgv As tbDataGridViewEx, dev As quameVik.Android.AirDevice, ByVal intGroupIndex As Integer)
        ' A device whose serial number is already listed is ignored. Repeated add events, or an
        ' event racing the initial load, therefore leave a single row.
        If dgv.Rows.OfType(Of tbDataGridViewContactRow).Any(Function(r) r.Device.SerialNumber = dev.SerialNumber) Then Return
        Dim row As New tbDataGridViewContactRow(dev)
        ' The row's cell is filled from its Value1 at creation time. Later name changes go through
        ' OnDeviceStatusChanges.
        row.CreateCells(dgv, row.Value1)
        ' intGroupIndex is a grid row index. Callers here pass RowCount to append after the
        ' special rows and existing devices.
        dgv.InsertRow(row, intGroupIndex)
    End Sub

    Private Sub RemoveDev(dgv As tbDataGridViewEx, dev As AirDevice, intGroupIndex As Integer)
        ' Only the first row with a matching serial number is removed, since AddDev never lets two
        ' such rows exist.
        Dim row As tbDataGridViewContactRow = dgv.Rows.OfType(Of tbDataGridViewContactRow).FirstOrDefault(Function(r) r.Device.SerialNumber = dev.SerialNumber)
        If row IsNot Nothing Then dgv.RemoveRow(row)
    End Sub

#End Region

#Region "Device seletion"

    Private Sub mDgvDevice_CurrentCellChanged(sender As Object, e As DataGridViewCellEventArgs)
        ' e.RowIndex below 0 covers header or no-row notifications, which carry no selectable row.
        If Not EnableSelectDevice OrElse e.RowIndex < 0 Then Return
        Dim row As DataGridViewRow = mDgvDevice.Rows(e.RowIndex)
        If TypeOf row Is tbDataGridViewContactRow Then
            ' Device rows send the device object itself, so listeners get the live AirDevice
            ' rather than a copy of its fields.
            RaiseEvent OnDeviceChange(Me, New AirEventArgs() With {.Device = CType(row, tbDataGridViewContactRow).Device})
        Else
            ' Special rows send their Tag key, for example "Nearby" or "USB", so listeners can
            ' tell which fixed entry was chosen.
            RaiseEvent OnDeviceChange(Me, New AirEventArgs(row.Tag))
        End If
    End Sub

    Private Sub OnChangeDevice(sender As Object, e As AirEventArgs)

    End Sub

    ''' <summary>The phone's row shows its name as it is now.</summary>
    Private Sub OnDeviceStatusChanges(sender As Object, e As AirDeviceStatusArgs)
        ' Status changes that arrive before the handle exists are dropped. A row then keeps its
        ' old name until the next change.
        If Not Me.IsHandleCreated Then Return
        Me.BeginInvoke(Sub()
                           ' Runs on the UI thread through BeginInvoke, so the grid can be changed
                           ' directly. Every row matching the serial number is updated, although
                           ' AddDev keeps it to one.
                           For Each row As tbDataGridViewContactRow In mDgvDevice.Rows.OfType(Of tbDataGridViewContactRow).Where(Function(r) r.Device.SerialNumber = e.Device.SerialNumber)
                               row.Value1 = e.Device.NickName
                               ' Repaints only the changed row so the new nickname shows without
                               ' redrawing the whole grid.
                               mDgvDevice.InvalidateRow(row.Index)
                           Next
                       End Sub)

    End Sub

#End Region

#End Region

#End Region

#Region "Notice"

#Region "Device notice"

    Public Sub SetDeviceBadgeNumber(dev As quameVik.Android.AirDevice, intNumber As Integer)

    End Sub

    Public Sub SetAirMirrorConnectStatus(dev As quameVik.Android.AirDevice, blnIsConnected As Boolean)
    End Sub

    Private Sub OnCallBack(sender As Object, e As AirEventArgs)

    End Sub

    Private Sub OnFriendSelectionChange(sender As Object, e As AirEventArgs)
    End Sub

    Private Sub OnDeviceCanSendFileChanges(sender As Object, e As AirEventArgs)

    End Sub

#End Region

    Private Sub OnUnreadChanged(sender As Object, e As AirUnreadMsgArgs)
    End Sub

#End Region

#Region "Push reconnect title"

#Region "New push title code 2015-06-09"

#Region "ShowPushTitle "
    Private Sub ShowPushTitle()

    End Sub
#End Region

#Region "HidePushTitle"

    Private Sub HidePushTitle()

    End Sub
#End Region

#End Region

#End Region

#Region "AddFile function--File drag and drop"

#Region "Drag&drop from filecontrol/outside window to datagridview panel"

    Private Sub dgvDevice_DragEnter(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub dgvDevice_DragDrop(sender As Object, e As DragEventArgs)

    End Sub


    Private Sub dgvDevice_DragLeave(sender As Object, e As EventArgs)

    End Sub
#End Region

#Region "Drag&drop from filecontrol/outside window to drag and drop panel"

    Private Sub lblDragAndDrop_DragEnter(sender As Object, e As DragEventArgs)

    End Sub

    Private Sub lblDragAndDrop_DragDrop(sender As Object, e As DragEventArgs)


    End Sub


    Private Sub lblDragAndDrop_DragLeave(sender As Object, e As EventArgs)

    End Sub

#End Region

    Public Function GetFriendByMousePos(ByVal pos As Point, deviceType As AirDeviceControlState) As AirFriend

        Return Nothing
    End Function

    Public Function GetDeviceByMousePos(ByVal pos As Point, deviceType As AirDeviceControlState) As AirDevice

        Return Nothing
    End Function

    Private Sub dgvDevice_CellMouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    Private Sub dgvDevice_CellMouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub tmrDragAndDrop_Tick(sender As Object, e As EventArgs)

    End Sub
#End Region

    Public Sub AddRecentTransferDevice(dev As AirDevice, blnForceTop As Boolean, blnCanSelectDevcie As Boolean)

    End Sub

#Region "OnPhotoLoad"

    Public Sub mDeviceControl_OnPhotoLoaded(sender As Object, e As EventArgs)

    End Sub

    Private Sub SetPic(dev As quameVik.Android.AirDevice, conMsg As quameVik.Android.AirDevice)

    End Sub


#End Region

    Public Sub TopRow(dev As AirDevice)


    End Sub

    Private Sub OnAddFriend(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnOpenFile(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnGotoAirMirror(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnCancel(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnCancelFriend(sender As Object, e As EventArgs)

    End Sub
    Private Sub pnlDragAndDrop_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RefreshAddFriendState()

    End Sub


    Private Sub btnRefresh_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub ThreadRefreshDevices(objInfo As Object)

    End Sub


    Public Sub ClearSelection()

    End Sub

    ''' <summary>
    ''' Bonjour installer exited. This will occur if the user decided to cancel the Bonjour installation
    ''' </summary>
    ''' <param name="blnIsSuccess">If set to <c>true</c>, the Bonjour installation was successful.</param>
    Private Sub OnBonjourInstallerExited(blnIsSuccess As Boolean)

    End Sub


    ''' <summary>
    ''' 修改排序的方法-将发送到列表置顶
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DgvNearby_SortCompare(sender As Object, e As DataGridViewSortCompareEventArgs)

    End Sub

    Private Sub OnTotalUnreadChanged(sender As Object, e As AirUnreadMsgArgs)

    End Sub

    Private Sub picWebLoading_SizeChanged(sender As Object, e As EventArgs)

    End Sub
    Private Sub SetDragAndDropPanelSize()

    End Sub

    Private Sub lblDragAndDrop_Resize(sender As Object, e As EventArgs)

    End Sub

#Region "设置上下箭头"

    ''' <summary>
    ''' The key must equal the Tag of the row set in InitSpecialRow, here "SystemNotification". A
    ''' misspelled key would not match that row.
    ''' </summary>
    Public Sub GoToSystemNotification()
        SelectSpecialRow("SystemNotification")
    End Sub


    ''' <summary>
    ''' Uses the "HomePage" tag, which InitSpecialRow places at grid row 0.
    ''' </summary>
    Public Sub GoToHomePage()
        SelectSpecialRow("HomePage")
    End Sub

    ''' <summary>
    ''' Uses the "Nearby" tag. Selecting it through RowEnter raises OnDeviceChange carrying that
    ''' string, as with a mouse click.
    ''' </summary>
    Public Sub GoToNearby()
        SelectSpecialRow("Nearby")
    End Sub

    ''' <summary>
    ''' Uses the "USB" tag, the last special row, which sits directly above the first device row.
    ''' </summary>
    Public Sub GoToUSB()
        SelectSpecialRow("USB")
    End Sub

#End Region

    Private Function AddGroup(dgv As tbDataGridViewEx, ByVal groupText As String, inInsertIndex As Integer) As tbDataGridViewContactRow

        Return Nothing
    End Function
End Class
