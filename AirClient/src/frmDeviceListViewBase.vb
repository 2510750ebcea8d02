' Builds a device list page on top of an ObjectListView and turns user actions on that list into
' device actions. CreateListView creates or reuses a list, sets its style, sorting, filtering and
' drop options, and attaches its event handlers. A change of selection sets SelectedDevice and
' raises OnSelectDevice. A double-click or a file drop on an item passes the chosen files and that
' item's device to SendFiles, which hands both to frmSendFilesPopup.Send. Handlers added in
' SetInterface are removed in BeforeFormClose, and many Overridable members have empty bodies
' here, so a derived form adds its behaviour by overriding them.
Imports AirClient.WebSocket
Imports quameVik.Android
Imports quameVik.CoreFoundation
Imports quameVik.Components
Imports System.Threading
Imports System.Web
Imports BrightIdeasSoftware
Imports System.Drawing.Drawing2D

Public Class frmDeviceListViewBase
    Inherits quameVik.Components.tbBaseGuiForm
#Region "'Fields & Properties'"
    Protected ITEM_WIDTH As Integer
    Protected ITEM_HEIGHT As Integer
    Protected OUTER_ITEM_WIDTH As Integer
    Protected OUTER_ITEM_HEIGHT As Integer

    ''' <summary>
    ''' CreateListView reads these getter names through GetColumn, so they must be assigned before
    ''' it is called. THIRD_SORT_GETTER_NAME is not read in this class.
    ''' </summary>
    Protected PRIMARY_SORT_GETTER_NAME As String
    Protected SECONDARY_SORT_GETTER_NANE As String
    Protected THIRD_SORT_GETTER_NAME As String
    Protected LAST_TRANSFER_TIME As String
    ''' <summary>
    ''' Set only when CreateListView builds a new list, by matching column header text against
    ''' Lang.IM_TITLE. FindIndex returns -1 when no column matches.
    ''' </summary>
    Protected FILTER_COLUMN_INDEX As Integer
    Protected SECONDARY_FILTER_COLUMN_INDEX As Integer '次搜索列
    Private mSmallImageList As ImageList
    Private mLargeImageList As ImageList

    Protected mrectDeviceName As Rectangle
    Protected mContentFont As Font
    Protected mSendImage As Image
    Protected mDeleteImage As Image
    Protected mDeleteRight As Integer
    Protected mSendButtonState As ImageState
    Protected mSendButtonMouseStates As MouseStates '发送消息菜单控件的状态
    Protected mItemButtonMouseStates As MouseStates '列表中单元的状态
    Protected mDeleteButtonMouseStates As MouseStates '删除消息菜单控件的状态
    Protected mSendButtonMargin As Integer
    Protected mSendMessageRect As Rectangle
    Protected mDeleteRect As Rectangle
    Protected mNicknameRect As Rectangle
#End Region
#Region "Events"
    Public Event OnSelectDevice As EventHandler(Of AirEventArgs)
    Public Event OnDeleteEvent As EventHandler(Of AirEventArgs)
#End Region
#Region "Fields"
    Protected mCurrentHoverItem As OLVListItem  '当前鼠标滑动的列表单元(用来判断是在控件上滑动还是控件离开)
    Protected mItemRenderer As DeviceRendererBase
    Protected mItemPadding As Rectangle '列表各个单元的内边距
    Protected mSearchEmptyOverlay As EmptySearchResultOverlay
    ''' <summary>
    ''' Filled in InitControls from DataFacade.LoadAllDevicesNickname.
    ''' </summary>
    Protected mDevices As Dictionary(Of String, String) '存储各个设备的昵称
    Protected mNotSelectedPen As Pen
    Protected mSelectedPen As Pen
    Private mDicDeviceTbSearchText As Dictionary(Of String, String) '用来存放各个设备的tbSearch搜索窗口中的内容
    Private mHasDrag As Boolean
#End Region

    ''' <summary>
    ''' Written by lvw_SelectedIndexChanged, and Nothing whenever the list has no selection.
    ''' </summary>
    Public Property SelectedDevice As AirDevice

#Region "Constructor"
    ''' <summary>
    ''' The user argument is not kept; this only runs the parameterless constructor.
    ''' </summary>
    Sub New(user As AirUser)
        Me.New()
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub
#End Region
    Protected Overrides Sub InitControls()
        mDevices = DataFacade.LoadAllDevicesNickname() '初始化各设备的昵称至字典
        pnlBottom.Visible = True
        ' The refresh button keeps to the title's right end, however wide the page is shown.
        btnRefresh.Text = "↻"
        btnRefresh.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        ' This keeps the same gap on the right that btnBack keeps on the left. With a title 400
        ' wide, a button 30 wide and btnBack.Left = 10, Left becomes 360, which leaves 10 px at
        ' the right edge.
        btnRefresh.Left = pnlTitle.Width - btnRefresh.Width - btnBack.Left
    End Sub

    Protected Overridable Sub IntiData()

    End Sub

    Protected Overrides Sub SetInterface()
        ' Removing the handler before adding it means a second call to SetInterface still leaves
        ' exactly one AddDevice subscription. The search box handler is attached the same way.
        RemoveHandler W.OnAirDeviceAdded, AddressOf AddDevice
        AddHandler W.OnAirDeviceAdded, AddressOf AddDevice
        AddHandler W.OnClearDevice, AddressOf ClearDevices
        RemoveHandler txtSearch.tbTextChangedByTimer, AddressOf TbSearchContact_TextChangedByTimer
        AddHandler txtSearch.tbTextChangedByTimer, AddressOf TbSearchContact_TextChangedByTimer
    End Sub

    ''' <summary>
    ''' Detaches the handlers added in SetInterface, so events raised on W or the search box after
    ''' close no longer reach this form.
    ''' </summary>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        RemoveHandler W.OnAirDeviceAdded, AddressOf AddDevice
        RemoveHandler W.OnClearDevice, AddressOf ClearDevices
        RemoveHandler txtSearch.tbTextChangedByTimer, AddressOf TbSearchContact_TextChangedByTimer
    End Sub

    ''' <summary>
    ''' When lvw is passed in, it is reused and neither the renderer nor the filter indexes are
    ''' rebuilt; only the settings and handlers are applied again. Each handler is removed before it
    ''' is added, so calling this twice on one list does not double any event. With allowDrag False,
    ''' the drag handlers stay detached.
    ''' </summary>
    Protected Overridable Function CreateListView(imlSmall As ImageList, imlLarge As ImageList, Optional lvw As ObjectListView = Nothing, Optional allowDrag As Boolean = True) As ObjectListView
        If lvw Is Nothing Then '如果lvw引用不存在
            lvw = New ObjectListView
            ' The renderer gets the search box and two images looked up by key in the small image
            ' list.
            mItemRenderer = New DeviceRendererBase(
                    txtSearch, imlSmall.Images("item_image_bg.png"), imlSmall.Images("search_bg.png")
            )
            FILTER_COLUMN_INDEX = lvw.AllColumns.FindIndex(Function(col) col.Text = Lang.IM_TITLE)
            SECONDARY_FILTER_COLUMN_INDEX = lvw.AllColumns.FindIndex(Function(col) col.Text = Lang.IM_TITLE_PYCC)
        End If
        With lvw '设置原标准样式的lvw 的属性
            .BorderStyle = Windows.Forms.BorderStyle.None
            .View = View.Details
            .GridLines = False
            .Font = W.GlobalChineseFont
            .ForeColor = Color.White
            .BackColor = Color.Transparent
            .Size = New Size(pnlContainer.Width, pnlContainer.Height)
            .HeaderStyle = ColumnHeaderStyle.None
            .ShowGroups = False
            .OwnerDraw = True '是否重写 ObjectListView, 必须为 true
            .AllowColumnReorder = False '禁止调整列顺序
            .UseCompatibleStateImageBehavior = False
            .UseHotItem = True
            .FullRowSelect = False '不可整行选择
            .HideSelection = True
            .GridLines = False
            .SetProperty("DoubleBuffered", True)
            .AllowDrop = True
            .SmallImageList = imlSmall
            .LargeImageList = imlLarge
            ' Both sort columns are looked up by the getter names set earlier, and both sort
            ' descending.
            .PrimarySortColumn = .GetColumn(PRIMARY_SORT_GETTER_NAME)
            .SecondarySortColumn = .GetColumn(SECONDARY_SORT_GETTER_NANE)
            .PrimarySortOrder = SortOrder.Descending
            .SecondarySortOrder = SortOrder.Descending
            .UseFiltering = True
            .AllowDrag = allowDrag
            .EmptyListMsg = ""
            ' The drag handlers are removed unconditionally, so a reused list loses them when
            ' allowDrag is now False.
            RemoveHandler .DragEnter, AddressOf Panel_DragEnter
            RemoveHandler .DragDrop, AddressOf Panel_DragDrop
            If allowDrag Then
                AddHandler .DragEnter, AddressOf Panel_DragEnter
                AddHandler .DragDrop, AddressOf Panel_DragDrop
            End If
            RemoveHandler .OwnerDrawnHeader, AddressOf HeaderOwnerDrawer
            RemoveHandler .BeforeSorting, AddressOf lvw_BeforeSorting
            RemoveHandler .BeforeLabelEdit, AddressOf lvw_BeforeLabelEdit
            RemoveHandler .CellEditStarting, AddressOf lvw_CellEditStarting
            RemoveHandler .AfterLabelEdit, AddressOf lvw_AfterLabelEdit
            RemoveHandler .DrawItem, AddressOf lvw_DrawItem
            RemoveHandler .SelectedIndexChanged, AddressOf lvw_SelectedIndexChanged
            RemoveHandler .MouseDoubleClick, AddressOf lvw_DoubleClick
            RemoveHandler .MouseMove, AddressOf lvw_MouseMove
            RemoveHandler .MouseClick, AddressOf lvw_MouseClick
            RemoveHandler .CellEditFinished, AddressOf lvw_CellEditFinished
            RemoveHandler .CellEditValidating, AddressOf lvw_CellEditValidating
            AddHandler .OwnerDrawnHeader, AddressOf HeaderOwnerDrawer
            AddHandler .BeforeSorting, AddressOf lvw_BeforeSorting
            AddHandler .CellEditStarting, AddressOf lvw_CellEditStarting
            AddHandler .BeforeLabelEdit, AddressOf lvw_BeforeLabelEdit '编辑列表单元时，判断该设备是否已经连接，如果没有连接，连接以后才可编辑
            AddHandler .AfterLabelEdit, AddressOf lvw_AfterLabelEdit '编辑完成列表单元，下位机返回调用该事件，从新设置昵称至设备
            AddHandler .DrawItem, AddressOf lvw_DrawItem '绘制列表单元
            AddHandler .SelectedIndexChanged, AddressOf lvw_SelectedIndexChanged ''SelectedIndexChanged-表中单元选中时发生
            AddHandler .MouseDoubleClick, AddressOf lvw_DoubleClick '双击
            AddHandler .MouseMove, AddressOf lvw_MouseMove '鼠标滑动
            AddHandler .MouseClick, AddressOf lvw_MouseClick '鼠标单击事件 单击、滑过时才会触发  右键的单击、双击才会触发(左键的单击、双击不会触发)
            AddHandler .CellEditFinished, AddressOf lvw_CellEditFinished
            AddHandler .CellEditValidating, AddressOf lvw_CellEditValidating
            ' The header's DoubleBuffered property is not public, so it is set through reflection
            ' with the NonPublic, Instance and SetProperty flags. The step is skipped once the
            ' list is disposed.
            If Not .IsDisposed Then _
            .HeaderControl.GetType.InvokeMember("DoubleBuffered",
                    System.Reflection.BindingFlags.NonPublic _
                    Or System.Reflection.BindingFlags.Instance _
                    Or System.Reflection.BindingFlags.SetProperty,
                    Nothing, .HeaderControl, New Object() {True})
        End With

        Return lvw
    End Function

    ''' <summary>
    ''' The list's column headers are drawn the standard way.
    ''' </summary>
    Private Sub HeaderOwnerDrawer(sender As Object, e As DrawListViewColumnHeaderEventArgs)
        ' Lets the control paint each header itself.
        e.DrawDefault = True
    End Sub

    Private Sub lvw_OnPaint(sender As Object, e As PaintEventArgs)

    End Sub

    Protected Function GetToolTip(col As OLVColumn, obj As Object) As String
        ' Returns the column's name in upper case; the row object is not used.
        Return col.GetName.ToUpper
    End Function

    ''' <summary>Sends the files chosen in a dialog to the device of the item under the mouse.</summary>
    Private Sub OpenItem(lvw As ListView, e As MouseEventArgs)
        ' Mouse coordinates are already client coordinates here, unlike in Panel_DragDrop. A click
        ' on empty space returns without opening the dialog.
        Dim item As OLVListItem = TryCast(lvw.GetItemAt(e.X, e.Y), OLVListItem)
        If item Is Nothing Then Return
        Using dlg As New OpenFileDialog With {.Multiselect = True}
            ' Several files can be chosen. Cancelling the dialog sends nothing.
            If dlg.ShowDialog(Me) = DialogResult.OK Then SendFiles(item.RowObject, dlg.FileNames)
        End Using
    End Sub

    Private Sub ImageView_Delete(sender As Object, e As ImageEventArgs)

    End Sub

    Sub lvw_BeforeLabelEdit(sender As Object, e As LabelEditEventArgs)

    End Sub

    Protected Overridable Sub lvw_BeforeSorting(ByVal sender As Object, ByVal e As BeforeSortingEventArgs)
        ' Every sort that reaches this handler is cancelled and marked handled, so the list keeps
        ' its existing item order unless a derived form overrides this.
        e.Canceled = True
        e.Handled = True
    End Sub

    Private Sub SetEditingTextByMessage(lvw As tbListView, strFullName As String)

    End Sub

    Protected Sub lvw_AfterLabelEdit(sender As Object, e As LabelEditEventArgs)

    End Sub

    Protected Sub lvw_DoubleClick(sender As Object, e As MouseEventArgs)
        ' The sender is passed on as the ListView that raised the event.
        OpenItem(sender, e)
    End Sub

    Protected Sub lvw_MouseMove(sender As Object, e As MouseEventArgs)

    End Sub

    Protected Sub lvw_MouseClick(sender As Object, e As MouseEventArgs)

    End Sub

    ''' <summary>
    ''' 点击某个设备项时，选择设备
    ''' </summary>
    ''' <param name="mouseLocation">鼠标点击位置</param>
    Protected Sub OnClickItem(mouseLocation As Point)

    End Sub

    Protected Sub lvw_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim lvw As ListView = sender
        ' Takes the first selected item. The result is Nothing when nothing is selected or when
        ' that item is not an OLVListItem.
        SelectedDevice = If(lvw.SelectedItems.Count = 0, Nothing, TryCast(lvw.SelectedItems(0), OLVListItem)?.RowObject)
        ' Raised on deselection as well, with Device set to Nothing.
        RaiseEvent OnSelectDevice(Me, New AirEventArgs() With {.Device = SelectedDevice})
    End Sub

    Protected Overridable Sub lvw_CellEditStarting(ByVal sender As Object, ByVal e As CellEditEventArgs)


    End Sub

    Protected Overridable Sub lvw_CellEditFinished(ByVal sender As Object, ByVal e As CellEditEventArgs)


    End Sub

    Protected Overridable Sub lvw_CellEditValidating(ByVal sender As Object, ByVal e As BrightIdeasSoftware.CellEditEventArgs)

    End Sub

    ''' <summary>
    ''' Adds only items whose Name key is not already in the list. If the list holds "A" and lstItem
    ''' has "A", "B", "B", only one "B" is added, because the second "B" is found after the first is
    ''' added.
    ''' </summary>
    Sub AddListViewItem(lvw As ListView, lstItem As List(Of ListViewItem))
        Dim existItem As ListViewItem
        For Each item In lstItem
            existItem = lvw.Items.Find(item.Name, False).FirstOrDefault
            If existItem Is Nothing Then
                lvw.Items.Add(item)
            End If
        Next
    End Sub

    Private Sub ClearListView(lvw As ListView)
        ' Does nothing for a missing or disposed list.
        If lvw Is Nothing OrElse lvw.IsDisposed Then Exit Sub
        lvw.Items.Clear()
    End Sub

    Protected Function CreatePhotoLibListViewItem(strLibName As String, isLarge As Boolean, Optional blnShowPath As Boolean = False, Optional blnFavorite As Boolean = False, Optional strSrcPathOnPhone As String = "") As ListViewItem

    End Function

    Private Sub lvw_DrawItem(sender As Object, e As DrawListViewItemEventArgs)
        e.DrawDefault = True
    End Sub

    ''' <summary>
    ''' Builds a closed outline with an arc of diameter 2r at each corner, running clockwise from
    ''' the top-left corner, which starts at 180° and sweeps 90°. For rect (0,0,100,40) with r = 5,
    ''' the arc boxes are 10x10 at (0,0), (90,0), (90,30) and (0,30). GraphicsPath joins the
    ''' consecutive segments, and CloseFigure joins the end back to the start. The caller owns the
    ''' returned path and must dispose it.
    ''' </summary>
    Protected Function CreateRoundedRectanglePath(rect As Rectangle, cornerRadius As Integer) As GraphicsPath
        Dim roundedRect As New GraphicsPath()
        roundedRect.AddArc(rect.X, rect.Y, cornerRadius * 2, cornerRadius * 2, 180, 90)
        roundedRect.AddLine(rect.X + cornerRadius, rect.Y, rect.Right - cornerRadius * 2, rect.Y)
        roundedRect.AddArc(rect.X + rect.Width - cornerRadius * 2, rect.Y, cornerRadius * 2, cornerRadius * 2, 270, 90)
        roundedRect.AddLine(rect.Right, rect.Y + cornerRadius * 2, rect.Right, rect.Y + rect.Height - cornerRadius * 2)
        roundedRect.AddArc(rect.X + rect.Width - cornerRadius * 2, rect.Y + rect.Height - cornerRadius * 2, cornerRadius * 2, cornerRadius * 2, 0, 90)
        roundedRect.AddLine(rect.X + rect.Width - cornerRadius * 2, rect.Bottom, rect.X + cornerRadius * 2, rect.Bottom)
        roundedRect.AddArc(rect.X, rect.Bottom - cornerRadius * 2, cornerRadius * 2, cornerRadius * 2, 90, 90)
        roundedRect.AddLine(rect.X, rect.Bottom - cornerRadius * 2, rect.X, rect.Y + cornerRadius * 2)
        roundedRect.CloseFigure()
        Return roundedRect
    End Function

    Protected Overridable Sub DrawListviewItem(sender As Object, e As DrawListViewItemEventArgs)

    End Sub

    Function CreateListViewItem(dev As AirDevice) As OLVListItem
        ' Wraps the device as the item's row object. AddItem does not use its list argument, so
        ' Nothing is passed.
        Dim item As OLVListItem = New OLVListItem(dev)
        AddItem(Nothing, item, dev)
        Return item
    End Function

    ''' <summary>
    ''' 添加设备
    ''' </summary>
    Sub AddDevice(dev As AirDevice)

    End Sub


    Sub RemoveDevice(dev As AirDevice)
    End Sub

    Sub ClearDevices()

    End Sub

    Protected Overridable Sub OnItemAdded()
    End Sub

    Private Sub AddItem(lvw As ObjectListView, item As OLVListItem, info As quameVik.Android.AirDevice)
        ' Keying the item by serial number lets Items.Find in AddListViewItem detect a device that
        ' is already listed.
        item.Name = info.SerialNumber
        item.Text = info.NickName
    End Sub

    ''' <summary>
    ''' "发送照片"按钮 位置和大小
    ''' </summary>
    ''' <param name="rectItemBound">各个列表单元的Bounds</param>
    ''' <param name="intMargin">计算"发送照片"位置的margin值</param>
    Protected Function GetButtonExtent(rectItemBound As Rectangle, intMargin As Integer) As Rectangle

    End Function

    ''' <summary>
    ''' 头像位置,大小
    ''' </summary>
    Protected Function GetAvatarExtent(rectItemBound As Rectangle, intMargin As Integer) As Rectangle

    End Function

    Protected Overridable Sub OnRefresh()

    End Sub

    Protected Overridable Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' A derived form's OnRefresh decides what a refresh does.
        OnRefresh()
    End Sub

    ''' <summary>
    ''' Paired with HideLoading. The refresh button is disabled and sent behind the loading image
    ''' while work runs. The shadow is hidden here and is not shown again in HideLoading.
    ''' </summary>
    Protected Sub ShowLoading()
        picLoading.Visible = True
        btnRefresh.Enabled = False
        btnRefresh.SendToBack()
        tbAeroEffect.UpdateShadowVisible(Me, False)
    End Sub

    Protected Sub HideLoading()
        picLoading.Visible = False
        btnRefresh.Enabled = True
        btnRefresh.BringToFront()
    End Sub

    Protected Overridable Sub OnSearch()

    End Sub

    Private Sub TbSearchContact_TextChangedByTimer(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' 过滤器
    ''' </summary>
    Private Sub TimedFilter(ByVal olv As ObjectListView, ByVal txt As String)

        ' The two-argument overload always uses match kind 1.
        TimedFilter(olv, txt, 1)
    End Sub

    ''' <summary>
    ''' 搜索体(数字及拼音搜索) 
    ''' </summary>
    Private Sub TimedFilter(ByVal olv As ObjectListView, ByVal txt As String, ByVal matchKind As Integer)

    End Sub

    ''' <summary>
    ''' 联系人搜索
    ''' </summary>
    Private Sub FilterContact(strSearch As String)

    End Sub

    Private Function CheckInclude(item As Contact, strSearch As String) As Boolean
        ' Returns True for any contact and search text.
        Return True
    End Function

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        OnBack()
    End Sub

    Protected Overridable Sub OnBack()

    End Sub

    Protected Overridable Sub Panel_DragEnter(sender As Object, e As DragEventArgs)
        ' Only file drops get the Copy effect. Any other data keeps the default effect, so Windows
        ' refuses the drop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then e.Effect = DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' The files go to the device of the item they are dropped on.
    ''' </summary>
    Protected Sub Panel_DragDrop(sender As Object, e As DragEventArgs)
        Dim lvw As ObjectListView = sender
        ' DragEventArgs carries screen coordinates, so they are converted to the list's client
        ' area before the hit test. A drop at screen (500,300) on a list whose client origin is at
        ' screen (400,200) tests point (100,100).
        Dim pt As Point = lvw.PointToClient(New Point(e.X, e.Y))
        Dim item As OLVListItem = TryCast(lvw.GetItemAt(pt.X, pt.Y), OLVListItem)
        ' Files dropped on empty space, or anything that is not a file drop, are ignored. The
        ' FileDrop data is the array of dropped paths.
        If item IsNot Nothing AndAlso e.Data.GetDataPresent(DataFormats.FileDrop) Then SendFiles(item.RowObject, e.Data.GetData(DataFormats.FileDrop))
    End Sub

    Private Sub Panel_DragOver(sender As Object, e As DragEventArgs)

    End Sub

    Public Sub SendFiles(dev As AirDevice, strFiles As String())
        ' The single route both the double-click dialog and file drops use to send files.
        frmSendFilesPopup.Send(dev, strFiles)
    End Sub

    Protected Sub ShowGoUnlock(strText As String, dev As AirDevice, blnIsFolder As Boolean)

    End Sub
    Private Sub AutoLogin(ByVal handler As ParameterizedThreadStart, ByVal objParas As Object)
        ' Starts a new thread with objParas as its argument, without waiting for it. A new Thread
        ' is a foreground thread by default, so it keeps the process alive until it ends.
        Dim thUnLocked As New Thread(handler)
        thUnLocked.Start(objParas)
    End Sub
    Private Sub AutoLoginManageAccount(ByVal objObject As Object)

    End Sub
    Protected Sub SelectDevice()

    End Sub

    Protected Sub btnViewList_Click(sender As Object, e As EventArgs) Handles btnViewList.Click

    End Sub

    Protected Overridable Sub OnClickViewList()

    End Sub
End Class
