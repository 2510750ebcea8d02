Imports System.ComponentModel
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports System.Threading
Imports ScintillaNET

Public Class frmNotify : Inherits frmAirBase

    ''' <summary>
    ''' Set by each constructor call, so it points at the most recently created form.
    ''' </summary>
    Public Shared Instance As frmNotify
    Private mDeviceControl As AirDeviceControl
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mDonotAllowSelect As Boolean
    ''' <summary>
    ''' Holds the last view passed to SwitchView and is used to drop repeated calls.
    ''' NotSupportedDevice, SelectedDevice and DeviceUpdate never change it.
    ''' </summary>
    Private mViewStyleNow As ViewStyle
    Private mDictThreadGetNotify As Dictionary(Of String, Threading.Thread)
    Private mTdGetBlacklist As Threading.Thread
    Private mDicTdGetBlacklist As Dictionary(Of String, Threading.Thread)
    Private mthdEditBlackList As Threading.Thread
    Private mQueEditBlackList As Queue(Of Object())
    Private mListDeviceLoaded As List(Of String)
    Private mTitle As AirModelTitle
    Private blnAddNotify As Boolean
    Private mPushTitle As frmPushReconnectTitle
    Private mTitleHeight As Integer
    Private mListRowSystemNotification As List(Of AirDataGridViewRow)
    Private mWebHeight As Integer
    Private mWebWidth As Integer
    Private mNotSupportedDevice As ucNotSupportDevice
    Private mNoDevice As ucNoBindingDevice
    Private blnAllChecked As Boolean
    Private blnInitNotifyList As Boolean
    ''' <summary>The app whose notifications the page shows; Clear clears it.</summary>
    Private mAppInfoNow As AirAppInfo

    ''' <summary>
    ''' Each value picks a branch in SwitchView; values without their own case fall to Case Else.
    ''' </summary>
    Private Enum ViewStyle
        None
        NoDevice
        SelectedDevice
        Loading
        LoadingFailure
        NoRow
        NoSelectedRow
        NoSystemNotify
        SelectedRow
        DeviceUpdate
        NotSupportedDevice
        BlacklistNoRow
        BlacklistNoSelectedRow
        BlacklistSelectedRow
        SystemNotifySelected
    End Enum

    Public ReadOnly Property MDeviceControlProperty As AirDeviceControl
        Get
            Return Me.mDeviceControl
        End Get
    End Property

#Region "窗体"

    Public Sub New(ByVal application As IApplication)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Instance = Me
        ' Set True at creation; OnSelectDevice clears it once a device exists, and ChangeRows after the rows change.
        mDonotAllowSelect = True
        mDeviceControl = New AirDeviceControl
        mNotSupportedDevice = New ucNotSupportDevice(9)
        mNotSupportedDevice.Dock = DockStyle.Fill
        mNoDevice = New ucNoBindingDevice
        mNoDevice.Dock = DockStyle.Fill
        ' Both controls are docked Fill in pnlDevice, outside pnlDatagridview, and SwitchView
        ' decides which one is visible.
        pnlDevice.Controls.Add((mNoDevice))
        Me.pnlDevice.Controls.Add((mNotSupportedDevice))
    End Sub

    Protected Overrides Sub BeforeFormShow()
        MyBase.BeforeFormShow()

    End Sub

    Protected Overrides Sub SetInterface()
        InitFont()
        AddHandler mDeviceControl.OnDeviceAdd, AddressOf OnDeviceChanged
        AddHandler mDeviceControl.OnDeviceRemove, AddressOf OnDeviceChanged
        AddHandler mDeviceControl.OnConnectStateChanged, AddressOf OnDeviceChanged

        mDeviceSelectButton = New frmDeviceSelectButton
        mDeviceSelectButton.ShowInTaskbar = False
        ' This handler is added before the second OnDeviceSelectedChange handler below. With a
        ' plain event it runs first: it shows Loading and builds the grid for the device, and
        ' OnDeviceSelectedChange then brings the device panel forward.
        AddHandler mDeviceSelectButton.OnDeviceSelectedChange, AddressOf mDeviceSelectButton_OnDeviceSelectedChange
        ' Set before the CheckedChanged handler is attached further down, so this first check does
        ' not call SystemNotifySelected.
        mDeviceSelectButton.cbSelect.Checked = True
        AddHandler mDeviceSelectButton.OnDeviceSelectedChange, AddressOf OnDeviceSelectedChange
        AddHandler mDeviceSelectButton.OnRefreshClick, AddressOf mDeviceSelectButton_OnRefreshClick
        AddHandler Me.SizeChanged, AddressOf Me.frmNotify_SizeChanged
        Me.pnlTool.Visible = True
        Me.mListDeviceLoaded = New List(Of String)
        Me.mDictThreadGetNotify = New Dictionary(Of String, Threading.Thread)
        Me.mDicTdGetBlacklist = New Dictionary(Of String, Threading.Thread)
        Me.mQueEditBlackList = New Queue(Of Object())
        Me.mTitle = New AirModelTitle
        ' VB's relaxed delegate conversion lets a Shared function with no parameters handle
        ' CheckedChanged. Its Boolean result is discarded.
        AddHandler mDeviceSelectButton.cbSelect.CheckedChanged, AddressOf SystemNotifySelected
        ' frmMsgCenter.Instance must already be set when SetInterface runs, because reading an
        ' event from Nothing throws.
        AddHandler frmMsgCenter.Instance.OnMiniToNormal, AddressOf frmMsgCenter_OnMiniToNormal
        AddHandler mDeviceSelectButton.Sock.OnNotifi, New CEventHandler(Of AirEventArgs)(AddressOf OnCallBack)
        InitDeviceSelectButton()
    End Sub

    Private Sub InitFont()
        Me.lblNoMessage.ForeColor = frmMsgCenter.TitleFontColorNarmal
        Me.lblNoRow.ForeColor = frmMsgCenter.TitleFontColorNarmal
    End Sub

    Private Sub SwitchView(view As ViewStyle)
        SwitchView(view, False)
    End Sub

    Private Sub SwitchView(view As ViewStyle, blnRefresh As Boolean)
        ' NotSupportedDevice, SelectedDevice and DeviceUpdate skip this block. They always run,
        ' even when repeated, and leave mViewStyleNow at the last other view. Any other view is
        ' ignored when it equals mViewStyleNow, unless blnRefresh is True.
        If view <> ViewStyle.NotSupportedDevice AndAlso view <> ViewStyle.SelectedDevice AndAlso view <> ViewStyle.DeviceUpdate Then
            If Not blnRefresh AndAlso Me.mViewStyleNow = view Then
                Exit Sub
            End If
            Me.mViewStyleNow = view

        End If
        'For control who is unnecessary, we need to hide them
        mNotSupportedDevice.Visible = False
        ' Removes every child panel from pnlDatagridview, including pnlNotifyInfo, pnlSplit and
        ' the status panels. The cases below only set Visible, so a panel shows here again only
        ' after something adds it back, as InitDataGridTop and SetDeviceBring2Front do.
        Me.pnlDatagridview.Controls.Clear()
        Select Case view
            Case ViewStyle.None
                frmMsgCenter.Instance.HidePushTitle()
                mNoDevice.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.picLoading.Visible = False
                Me.pnlDeviceUpdate.Visible = False
            Case ViewStyle.NoDevice
                frmMsgCenter.Instance.HidePushTitle()
                mNoDevice.Visible = True
                Me.pnlNotifyInfo.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.picLoading.Visible = False
                Me.pnlDeviceUpdate.Visible = False
            Case ViewStyle.SelectedDevice
                frmMsgCenter.Instance.HidePushTitle()
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.UcGuidanceBindingDevice1.StartMarquee()
            ' Leaves pnlShowAllDevice, pnlNoCallLog and picLoading as they were.
            Case ViewStyle.Loading
                frmMsgCenter.Instance.HidePushTitle()

                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
            Case ViewStyle.LoadingFailure
                frmMsgCenter.Instance.HidePushTitle()
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.pnlLoadingFail.Visible = True
                Me.btnRetry.Visible = True
                Me.lblLoadingFailure.Visible = True
            ' NoRow, NoSelectedRow and NoSystemNotify all show pnlNoCallLog with lblNoRow; only
            ' NoRow also hides pnlShowAllDevice.
            Case ViewStyle.NoRow
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.pnlNoCallLog.Visible = True
                Me.pnlNoCallLog.BringToFront()
                Me.lblNoRow.Visible = True
            Case ViewStyle.NoSelectedRow
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.pnlNoCallLog.Visible = True
                Me.pnlNoCallLog.BringToFront()
                Me.lblNoRow.Visible = True
            Case ViewStyle.NoSystemNotify
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.pnlNoCallLog.Visible = True
                Me.pnlNoCallLog.BringToFront()
                Me.lblNoRow.Visible = True
            Case ViewStyle.SelectedRow
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
            Case ViewStyle.DeviceUpdate
                Me.UcGuidanceBindingDevice1.Visible = False
                frmMsgCenter.Instance.HidePushTitle()
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = True
                Me.pnlDeviceUpdate.BringToFront()
            Case ViewStyle.NotSupportedDevice
                ' Hides tlpTitle, the whole title row. No other case here touches it.
                Me.HideTitle()
                Me.UcGuidanceBindingDevice1.Visible = True
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False

                ' mNotSupportedDevice sits in pnlDevice, not pnlDatagridview, so the Clear above
                ' does not remove it. It is hidden at the start of every call and shown only here.
                mNotSupportedDevice.Visible = True
                ' Both user controls fill pnlDevice, and mNoDevice was added first, so it starts
                ' in front. BringToFront puts this one on top.
                mNotSupportedDevice.BringToFront()
            Case ViewStyle.BlacklistNoRow
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
                Me.UcGuidanceBindingDevice1.BringToFront()
                Exit Sub
            ' Covers BlacklistNoSelectedRow, BlacklistSelectedRow and SystemNotifySelected, which
            ' have no view of their own and only hide controls.
            Case Else
                Me.UcGuidanceBindingDevice1.Visible = False
                mNoDevice.Visible = False
                Me.pnlNotifyInfo.Visible = False
                Me.pnlShowAllDevice.Visible = False
                Me.pnlNoCallLog.Visible = False
                Me.pnlLoadingFail.Visible = False
                Me.pnlDeviceUpdate.Visible = False
        End Select
    End Sub

    Private Sub ShowTitle()
    End Sub

    Private Sub HideTitle()
        Me.tlpTitle.Visible = False
    End Sub

    ''' <summary>
    ''' Both push-title helpers forward to frmMsgCenter.Instance.
    ''' </summary>
    Private Sub ShowPushTitle()
        ShowTitle()
        frmMsgCenter.Instance.ShowPushTitle()
    End Sub

    Private Sub HidePushTitle()
        frmMsgCenter.Instance.HidePushTitle()
    End Sub
#Region "设备切换"
    ''' <summary>
    ''' Before the picker window is created this returns True, so callers treat that state as having
    ''' devices. After that, it is True only when cbSelect is unchecked and the list holds at least
    ''' one device.
    ''' </summary>
    Private Function CheckIsMoreDevice() As Boolean
        If mDeviceSelectButton Is Nothing OrElse Not mDeviceSelectButton.Created Then Return True
        Return Not mDeviceSelectButton.cbSelect.Checked AndAlso mDeviceSelectButton.lstDevice.Items.Count > 0
    End Function

    ''' <summary>
    ''' Same rule as CheckIsMoreDevice: an uncreated picker counts as having a device. After
    ''' creation, an empty lstDevice means no device.
    ''' </summary>
    Private Function HaveDevice() As Boolean
        If mDeviceSelectButton Is Nothing OrElse Not mDeviceSelectButton.Created Then Return True
        Return mDeviceSelectButton.lstDevice.Items.Count > 0
    End Function

    Private Sub InitDevices()
        Me.mDeviceSelectButton.lstDevice.InitControls()
    End Sub
#End Region

#Region "窗体关闭"

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        ' These RemoveHandler calls use the same method references as the AddHandler calls in
        ' SetInterface, so they detach those handlers before the base close logic runs.
        RemoveHandler Me.SizeChanged, AddressOf frmNotify_SizeChanged
        RemoveHandler mDeviceControl.OnDeviceAdd, AddressOf OnDeviceChanged
        RemoveHandler mDeviceControl.OnDeviceRemove, AddressOf OnDeviceChanged
        RemoveHandler mDeviceControl.OnConnectStateChanged, AddressOf OnDeviceChanged
        RemoveHandler mDeviceSelectButton.Sock.OnNotifi, New CEventHandler(Of AirEventArgs)(AddressOf OnCallBack)

        MyBase.BeforeFormClose(pblnCancelClose)

    End Sub

#End Region
#End Region

#Region "系统通知die"


    Shared Function SystemNotifySelected() As Boolean

        Return True
    End Function
#End Region

#Region "选择设备"

    ''' <summary>The picker at the top of the device column and the account's phones under it; a phone picked raises the picker's selection.</summary>
    Private Sub InitDeviceSelectButton()
        mDeviceSelectButton.InitControl(Me.pnlDevice)
        mDeviceSelectButton.lstDevice.Dock = DockStyle.Fill
        Me.pnlDevice.Controls.Add(mDeviceSelectButton.lstDevice)
        mDeviceSelectButton.lstDevice.BringToFront()
        AddHandler mDeviceSelectButton.lstDevice.SelectedIndexChanged, AddressOf lstDevice_SelectedIndexChanged
        InitDevices()
        mDeviceSelectButton.lstDevice.SelectedItem = mDeviceSelectButton.Device
    End Sub

    Private Sub lstDevice_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim dev As AirDevice = mDeviceSelectButton.lstDevice.SelectedItem
        If dev Is Nothing Then Return
        ' Another phone: its rows replace the last one's (the Loading view is not dropped as a repeat), no app of either is chosen by the grids on the way, and Clear waits for one of its apps (not the last phone's).
        mViewStyleNow = ViewStyle.None
        mDeviceSelectButton.cbSelect.Checked = False
        mDeviceSelectButton.SelectDevice(dev)
        Dim args As New AirEventArgs With {.Device = dev}
        mDonotAllowSelect = True
        mDeviceSelectButton_OnDeviceSelectedChange(mDeviceSelectButton, args)
        OnDeviceSelectedChange(mDeviceSelectButton, args)
        GetDataGridViewByDev(dev, True).ClearSelection()
        mDonotAllowSelect = False
        If mAppInfoNow?.Device IsNot dev Then DisableRemove()
    End Sub

    Private Sub OnSelectDevice(sender As Object, e As EventArgs)
        ' Resetting the recorded view to None first means the next SwitchView call is not dropped
        ' as a repeat of the last view.
        mViewStyleNow = ViewStyle.None
        If Not HaveDevice() Then
            Me.SwitchView(ViewStyle.NoDevice)
            Exit Sub
        End If

        mDonotAllowSelect = False
        EnableRemove()


        mDeviceSelectButton.cbSelect.Checked = True
    End Sub

    Private Sub mDeviceSelectButton_OnDeviceSelectedChange(sender As Object, e As AirEventArgs)
        'Change view
        SwitchView(ViewStyle.Loading)
        If Not HaveDevice() Then 'prevent timing problem of deleting last device and click on select device
            SwitchView(ViewStyle.NoDevice)
            Exit Sub
        End If

        ' e.MAndroid must not be Nothing, because InitDataGridTop reads its MModelKey through
        ' GetPanelByDev.
        Dim dev As AirDevice = e.MAndroid

        InitDevice(dev)
    End Sub

    Private Sub OnDeviceSelectedChange(sender As Object, e As AirEventArgs)

        Dim dev As AirDevice

        dev = e.MAndroid
        ' Me.Owner must be a frmMsgCenter. Any other owner, or none, makes the calls through these
        ' casts throw.
        Dim blnSelectedAllApps As Boolean = CType(Me.Owner, frmMsgCenter).GetSelectAllAppsChecked(dev)

        ' Only the all-apps case switches view. SelectedDevice bypasses the repeat check, so it
        ' runs every time and calls StartMarquee again.
        If blnSelectedAllApps Then
            SwitchView(ViewStyle.SelectedDevice)
        End If
        If blnSelectedAllApps Then
            Me.SetDeviceBring2Front(dev, True)
        Else
            Me.SetDeviceBring2Front(dev, False)
        End If
        CType(Me.Owner, frmMsgCenter).UpdateDeviceUnGroupUnreadCount(dev)
        CType(Me.Owner, frmMsgCenter).UpdateContactUnreadCount(dev)
        CType(Me.Owner, frmMsgCenter).RefreshAllAppRow(dev)
    End Sub
#Region "Init Data"
    ''' <summary>
    ''' The grid is set up before the unread counts, and this form's counts before the owner's.
    ''' Me.Owner must be a frmMsgCenter.
    ''' </summary>
    Private Sub InitDevice(dev As AirDevice)

        InitDataGridTop(dev)
        If Not mListDeviceLoaded.Contains(dev.MModelKey) Then
            mListDeviceLoaded.Add(dev.MModelKey)
            mDictThreadGetNotify(dev.MModelKey) = New Threading.Thread(Sub() ThreadGetNotify(dev)) With {.IsBackground = True}
            mDictThreadGetNotify(dev.MModelKey).Start()
        End If
        InitUnreadCount()
        CType(Me.Owner, frmMsgCenter).InitUnreadCount()
    End Sub
#End Region

#End Region

#Region "Datatable"

#Region "Datagrid Top"
    ''' <summary>
    ''' Runs after SwitchView has cleared pnlDatagridview, so pnlShowAllDevice is added back here
    ''' before it is brought forward.
    ''' </summary>
    Private Sub InitDataGridTop(dev As AirDevice)
        Dim dgv = Me.GetDataGridViewByDev(dev, True)
        RemoveHandler dgv.SelectionChanged, AddressOf mDgvContact_SelectionChanged
        AddHandler dgv.SelectionChanged, AddressOf mDgvContact_SelectionChanged
        dgv.ClearSelection()
        Dim pnl As Panel = Me.pnlNotifyInfo
        Me.pnlShowAllDevice.Visible = True
        Me.pnlDatagridview.Controls.Add(Me.pnlShowAllDevice)
        Me.pnlShowAllDevice.BringToFront()
        dgv.Visible = True
        dgv.BringToFront()
        RefreshModeName(dev, blnAllChecked)
    End Sub

    ''' <summary>
    ''' Expects the grid to be the first child of the panel from GetPanelByDev. An empty panel, or a
    ''' first control of another type, makes this throw.
    ''' </summary>
    Private Function GetDataGridViewByDev(dev As AirDevice, isAllRecord As Boolean) As tbDataGridViewEx
        Return CType(Me.GetPanelByDev(dev, isAllRecord).Controls(0), tbDataGridViewEx)
    End Function

    ''' <summary>
    ''' With isAllRecord True the panel key is always dev.MModelKey. With False, the same key is
    ''' used only when AppConfig.MOSVersion() returns 0, and any other value returns Nothing. So
    ''' both modes map to the same panel whenever a panel is returned.
    ''' </summary>
    Private Function GetPanelByDev(dev As AirDevice, isAllRecord As Boolean) As Panel
        Dim key As String = ""
        If isAllRecord Then
            key = dev.MModelKey
        Else

            If AppConfig.MOSVersion() = 0 Then
                key = dev.MModelKey
            Else
                Return Nothing
            End If
        End If
        Return frmMsgCenter.Instance.GetDGVPanel(key)
    End Function

    ''' <summary>
    ''' icon and iconUncheck are required, since their Tag is set before any check. Each image's Tag
    ''' points to the image itself. iconReadOnly is applied only when given.
    ''' </summary>
    Private Function CreateToolbarItem(pnlToolTemp As Panel, strName As String, strText As String, fntText As Font, icon As Image, arrType() As Type, defaultSize As Size, iconUncheck As Image, Optional iconReadOnly As Image = Nothing, Optional menuClick As EventHandler = Nothing, Optional args As Object = Nothing, Optional blnIsMainItem As Boolean = True) As tbRadioButton
        icon.Tag = icon
        iconUncheck.Tag = iconUncheck
        Dim btn As New tbRadioButton
        btn.ItemTypes = arrType
        btn.DefaultSize = defaultSize
        btn.Name = strName
        btn.Checked = False
        btn.Text = strText
        btn.Dock = DockStyle.Top
        btn.BackColor = Color.Transparent
        btn.Image = icon

        btn.UncheckImage = iconUncheck
        btn.TabIndex = 9999
        btn.TextImageRelation = TextImageRelation.ImageAboveText
        If iconReadOnly IsNot Nothing Then
            btn.ReadIconOnly = iconReadOnly
        End If
        AddHandler btn.Click, AddressOf ToolItem_Click
        btn.Text = strText
        btn.Args = args
        btn.IsMainItem = blnIsMainItem

        Return btn
    End Function

    Private Sub ToolItem_Click(sender As Object, e As EventArgs)
        ' VB's / gives a Double, so nothing is truncated. ToBinary on a local time also encodes
        ' the DateTime kind, so this is not a plain tick count, and LastClickAction must be kept
        ' in the same form. A click closer than ClickDistence to the last action only plays the
        ' click effect.
        If DateTime.Now.ToBinary() / 1000 - AppConfig.LastClickAction < AppConfig.ClickDistence Then
            AirUIUtility.Instance.SetClickEffect()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The parameter hides the field of the same name; the value passed in is what reaches the
    ''' owner.
    ''' </summary>
    Private Sub RefreshModeName(dev As AirDevice, blnAllChecked As Boolean)
        CType(Me.Owner, frmMsgCenter).RefreshModeName(dev, blnAllChecked)
    End Sub

#Region "Set Panel Function"
    ''' <summary>
    ''' pnlNotifyInfo is brought forward first and the device panel after, so the device panel ends
    ''' on top. pnlTemp must not be Nothing; with isAllRecord False that needs
    ''' AppConfig.MOSVersion() to be 0.
    ''' </summary>
    Private Sub SetDeviceBring2Front(dev As AirDevice, isAllRecord As Boolean)
        Me.pnlNotifyInfo.BringToFront()
        Dim pnlTemp = Me.GetPanelByDev(dev, isAllRecord)
        Me.pnlDatagridview.Controls.Add(pnlTemp)

        pnlTemp.BringToFront()
        Me.GetDataGridViewByDev(dev, isAllRecord).Visible = True
        Me.GetDataGridViewByDev(dev, isAllRecord).BringToFront()
    End Sub

    Private Sub frmMsgCenter_OnMiniToNormal(sender As Object, e As EventArgs)

    End Sub
#End Region
#End Region
#End Region

#Region "Notify"
    Private Sub OnUnreadChanged(sender As Object, e As AirUnreadMsgArgs)

    End Sub

    Private Sub OnUserUnreadChanged(sender As Object, e As AirUnreadMsgArgs)

    End Sub

    Private Sub InitUnreadCount()

    End Sub

    Public Sub ClearDeviceUnreadCount()

    End Sub

    Public Sub AddAppRow(appInfo As AirAppInfo)
        Dim row As New AirDataGridViewRow With {.tbKey = appInfo.AppName, .tbTitle = appInfo.AppName, .Tag = appInfo}
        Dim dgv = GetDataGridViewByDev(appInfo.Device, True)
        ChangeRows(dgv, Sub() dgv.InsertRow(row, 0))
    End Sub

    ''' <summary>Changes the rows with the chosen row kept and no other chosen on the way (a grid makes a row current by itself).</summary>
    Private Sub ChangeRows(dgv As DataGridView, change As Action)
        Dim lstSelected = dgv.SelectedRows.Cast(Of DataGridViewRow)().ToList()
        mDonotAllowSelect = True
        dgv.CurrentCell = Nothing
        change()
        dgv.ClearSelection()
        lstSelected.Where(Function(r) r.DataGridView Is dgv).ToList().ForEach(Sub(r) r.Selected = True)
        mDonotAllowSelect = False
    End Sub

    Public Function GetAppRow(appInfo As AirAppInfo) As AirDataGridViewRow
        Return GetDataGridViewByDev(appInfo.Device, True).Rows.OfType(Of AirDataGridViewRow).FirstOrDefault(Function(row) row.tbKey = appInfo.AppName)
    End Function

    ''' <summary>Moves the row to the top; False when it is there already.</summary>
    Public Function UpAppRow(appRow As AirDataGridViewRow)
        Dim dgv As DataGridView = appRow.DataGridView
        If appRow.Index = 0 Then Return False
        ChangeRows(dgv, Sub()
                            dgv.Rows.Remove(appRow)
                            dgv.Rows.Insert(0, appRow)
                        End Sub)
        Return True
    End Function

    Public Sub RefreshAppRow(appRow As AirDataGridViewRow)
        appRow.DataGridView.InvalidateRow(appRow.Index)
    End Sub

    Public Sub RefreshAllAppRow(dgvData As tbDataGridViewEx)

    End Sub

    Private Sub ShowAllAppRow(dgv As tbDataGridViewEx)

    End Sub

    ''' <summary>A notification joins the row of its app (made on its app's first one) as that row's newest unread.</summary>
    Public Sub ReceiveNotify(dev As AirDevice, msg As AirNotify)
        Dim appInfo As New AirAppInfo With {.AppName = msg.AppName, .Device = dev}
        If GetAppRow(appInfo) Is Nothing Then AddAppRow(appInfo)
        Dim row As AirDataGridViewRow = GetAppRow(appInfo)
        CType(row.Tag, AirAppInfo).Notifies.Add(msg)
        row.tbContent = msg.Title & " " & msg.Content
        row.tbTime = GetNotifyTime(msg)
        row.tbBadgeNumber += 1
        UpAppRow(row)
        If row.Selected Then ShowNotifyList(CType(row.Tag, AirAppInfo))
        RefreshAppRow(row)
        RefreshAllUnread(dev)
    End Sub

    Private Sub ThreadGetNotify(dev As AirDevice)
        Try
            Dim lst As List(Of AirNotify) = dev.GetNotifications()
            If Me.IsHandleCreated Then Me.BeginInvoke(Sub() lst.OrderBy(Function(msg) msg.Time).ToList().ForEach(Sub(msg) ReceiveNotify(dev, msg)))
        Catch ex As InvalidOperationException ' out of reach (a WebException is one), or taken off the account
            If Me.IsHandleCreated Then Me.BeginInvoke(Sub() mListDeviceLoaded.Remove(dev.MModelKey))
        End Try
    End Sub
    Private Sub SelectRow(dgvContact As tbDataGridViewEx)
        If mDonotAllowSelect Then Return
        If dgvContact.SelectedRows.Count = 0 Then
            DisableRemove()
        Else
            ShowNotifyList(CType(dgvContact.SelectedRows(0).Tag, AirAppInfo))
        End If
    End Sub

    ''' <summary>The app's notifications in the page beside the app rows; they are read then.</summary>
    Public Sub ShowNotifyList(appInfo As AirAppInfo)
        ' SwitchView takes the page out of pnlDatagridview; it goes back in front of the rows' panel.
        Me.pnlDatagridview.Controls.Add(Me.pnlSplit)
        Me.pnlDatagridview.Controls.Add(Me.pnlNotifyInfo)
        Me.pnlSplit.BringToFront()
        Me.pnlNotifyInfo.BringToFront()
        Me.pnlNotifyInfo.Visible = True
        mAppInfoNow = appInfo
        InitNotifyList(appInfo)
        ReadNotify(appInfo.Device, appInfo.AppName)
        EnableRemove()
    End Sub

#Region "wbsme"

    Public Sub ClearUnreadNotifyList(wbs As tbWebBrowserEx)

    End Sub
    Public Sub AddNotifyList(appInfo As AirAppInfo)

    End Sub

    ''' <summary>The page of the app's notifications, newest first: title, text and time.</summary>
    Public Sub InitNotifyList(appInfo As AirAppInfo)
        Dim html As New Text.StringBuilder("<html><body><script>var notifies = " & GetAllNotifyListJson(appInfo) & ";</script>")
        For Each n As AirNotify In appInfo.Notifies.OrderByDescending(Function(x) x.Time)
            html.Append("<div><b>" & Net.WebUtility.HtmlEncode(n.Title) & "</b> " & Net.WebUtility.HtmlEncode(n.Content) & " <i>" & GetNotifyTime(n) & "</i></div>")
        Next
        GetWbsDetail(appInfo).DocumentText = html.Append("</body></html>").ToString()
    End Sub

    Public Sub RefreshNotifyList(appinfo As AirAppInfo)

    End Sub
    Public Sub OperationAppNotify(wbs As tbWebBrowserEx, strId As String, strOperation As String)

    End Sub

    Public Function RefreshNotifyListNoDisturb(wbs As tbWebBrowserEx)
        Return True
    End Function

#End Region

#Region "Get Json"
    Private Function GetNotifyJsonObject(notify As AirNotify) As JsonObject
        Return Nothing
    End Function

    Private Function GetAppInfoJsonObject(appInfo As AirAppInfo) As JsonObject
        Return Nothing

    End Function

    Public Function GetRefreshNotifyListJson(appInfo As AirAppInfo) As String
        Return vbNullString
    End Function

    Public Function GetAddNotifyListJson(appInfo As AirAppInfo) As String
        Return vbNullString
    End Function

    Public Function GetAllNotifyListJson(appInfo As AirAppInfo) As String
        Return Newtonsoft.Json.JsonConvert.SerializeObject(appInfo.Notifies)
    End Function
#End Region

    ''' <summary>The phone's time of the notification, as the rows and the page show it.</summary>
    Private Function GetNotifyTime(notify As AirNotify) As String
        Return DateTimeOffset.FromUnixTimeMilliseconds(notify.Time).LocalDateTime.ToString("g")
    End Function

    ''' <summary>The app's (strSku) notifications are read: its badge goes, and the phone's and the total unread go down.</summary>
    Public Sub ReadNotify(dev As AirDevice, strSku As String)
        Dim row As AirDataGridViewRow = GetAppRow(New AirAppInfo With {.AppName = strSku, .Device = dev})
        row.tbBadgeNumber = 0
        RefreshAppRow(row)
        RefreshAllUnread(dev)
    End Sub

#Region "未读数"


    ''' <summary>The phone's unread count and the centre's total, from the badges.</summary>
    Public Sub RefreshAllUnread(dev As AirDevice)
        frmMsgCenter.Instance.UpdateDeviceUnGroupUnreadCount(dev)
        frmMsgCenter.Instance.InitUnreadCount()
    End Sub

#End Region
#End Region

#Region "删除通知"
    Private Sub EnableRemove()
        Me.btnRemove.Enabled = True
    End Sub

    Private Sub DisableRemove()
        Me.btnRemove.Enabled = False
    End Sub

    ''' <summary>
    ''' After the phone has deleted them: the deleted ones leave the app; an app left with none leaves
    ''' the rows and the page, one with some left keeps them shown.
    ''' </summary>
    Private Sub EndRemove(appInfo As AirAppInfo, lstDeleted As List(Of AirNotify))
        appInfo.Notifies.RemoveAll(AddressOf lstDeleted.Contains)
        If appInfo.Notifies.Count > 0 Then
            ShowNotifyList(appInfo)
            Return
        End If
        Dim row As AirDataGridViewRow = GetAppRow(appInfo)
        Dim dgv As DataGridView = row.DataGridView
        ChangeRows(dgv, Sub() dgv.Rows.Remove(row))
        Me.pnlNotifyInfo.Visible = False
        RefreshAllUnread(appInfo.Device)
    End Sub

#End Region

#Region "收信"


#Region "更新UI"
#Region "黑白名单"
    Private Sub btnRetry_Click(sender As Object, e As EventArgs)


    End Sub

    Private Sub mDeviceSelectButton_OnRefreshClick(sender As Object, e As EventArgs)


    End Sub

    ''' <summary>Clears the shown app's notifications off the phone, away from the window's thread.</summary>
    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        Dim appInfo As AirAppInfo = mAppInfoNow
        Dim lst As List(Of AirNotify) = appInfo.Notifies.ToList()
        DisableRemove()
        Dim thr As New Threading.Thread(Sub()
                                            Dim lstDeleted = lst.Where(Function(n) appInfo.Device.DeleteNotification(n.ID)).ToList()
                                            If Me.IsHandleCreated Then Me.BeginInvoke(Sub() EndRemove(appInfo, lstDeleted))
                                        End Sub) With {.IsBackground = True}
        thr.Start()
    End Sub

#End Region

#Region "设置头像 可能有问题"
    Private Sub UpdateNotifyIcon(dgvData As tbDataGridViewEx, e As AirImageArgs)

    End Sub

#End Region


#Region "静默只要在后台处理显示"
    Private Sub UpdateNotifyListDisturb(dev As AirDevice, dgvData As tbDataGridViewEx)

    End Sub

#End Region

#Region "黑名单发指令"

    Private Sub UpdateNotifyBackListDisturb(dev As AirDevice, dgvData As tbDataGridViewEx)

    End Sub
#End Region
#Region "正在显示的app的设备插入"
    Private Sub UpdateUI(dev As AirDevice)
        Dim appInfo As AirAppInfo
        Dim strDevKey = dev.MModelKey
    End Sub
#End Region


#End Region

#Region "disturb"


    Public Sub UpdateDisturb(dev As AirDevice, appInfo As AirAppInfo)

    End Sub

    Private Sub UpdateDisturbShow(dev As AirDevice, appInfo As AirAppInfo)

    End Sub

#End Region

#Region "黑名单"
    Private Sub Start2GetBlackList(dev As AirDevice)

    End Sub
    Private Sub GetBlackList(dev As AirDevice)
    End Sub

    Private Sub ThreadGetBlacklist(obj As Object)

    End Sub

    Private Sub EndGetBlacklist(dev As AirDevice, blnResult As Boolean)

    End Sub

    Private Sub AddOneBackList(dgvData As tbDataGridViewEx, appInfo As AirAppInfo)


    End Sub
    Private Sub dgvBlackList_SelectionChanged(sender As Object, e As EventArgs)


    End Sub

    Private Sub StartEditBlackList(dev As AirDevice, appInfo As AirAppInfo)

    End Sub

    Private Sub ThreadEditBlackList()


    End Sub

    Private Sub ThreadEndEditBlackList(blnSocceed As Boolean, dev As AirDevice, appInfo As AirAppInfo)

    End Sub
#End Region

#Region "web"
    Private Function InitWebInfo(appInfo As AirAppInfo) As tbWebBrowser
        Return Nothing
    End Function

    Private Function InitWebInfoImpl(appInfo As AirAppInfo) As tbWebBrowser
        Return Nothing
    End Function

    Private Sub wbChat_NewMessage(sender As tbWebBrowser, strMessage As String)

    End Sub
    Private Sub InitWbsCallInfoResize(wbs As tbWebBrowserEx)

    End Sub

    ''' <summary>The page that lists an app's notifications, made on first use.</summary>
    Private Function GetWbsDetail(appInfo As AirAppInfo) As tbWebBrowserEx
        Dim wbs As tbWebBrowserEx = Me.pnlNotifyInfo.Controls.OfType(Of tbWebBrowserEx)().FirstOrDefault()
        If wbs Is Nothing Then
            wbs = New tbWebBrowserEx With {.Dock = DockStyle.Fill}
            Me.pnlNotifyInfo.Controls.Add(wbs)
        End If
        Return wbs
    End Function
#End Region

#Region "datagrid"

    Private Function InitDataGrid(dev As AirDevice, strName As String) As tbDataGridViewEx
        Return Nothing
    End Function
    Private Sub dgv_MouseEnter(sender As Object, e As EventArgs)

    End Sub
    Private Sub InitDataGridByDisturbView(strName As String)

    End Sub
#End Region

#Region "滑动要变"
    Private Sub mDgvContact_SelectionChanged(sender As Object, e As EventArgs)
        SelectRow(CType(sender, tbDataGridViewEx))
    End Sub
#End Region
#End Region


#Region "Event callback"

    ''' <summary>A notification pushed by a phone whose list is loaded joins it; the others get it with their list.</summary>
    Private Sub OnCallBack(sender As Object, e As AirEventArgs)
        If e.EventType <> EventType.AddNotifi OrElse Not TypeOf e.Value Is AirNotify Then Exit Sub
        Me.BeginInvoke(Sub() If mListDeviceLoaded.Contains(e.Device.MModelKey) Then ReceiveNotify(e.Device, e.Value))
    End Sub

    Private Sub OnDeviceChanged(sender As Object, e As AirEventArgs)

    End Sub

    Private Sub OnImageDownloadCallBack(sender As Object, e As AirImageArgs)

    End Sub

#End Region

#Region "拖动事件"
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer
    ''' <summary>
    ''' mMousePoint is in pnlSplit client coordinates. The cursor is set on the form, not on
    ''' pnlSplit.
    ''' </summary>
    Private Sub Spliter_MouseDown(sender As Object, e As Windows.Forms.MouseEventArgs) Handles pnlSplit.MouseDown
        mMouseDown = True
        mMousePoint = e.Location
        Cursor = CursorFactory.CreateSplitArrowCursor()
    End Sub
    Private Sub Spliter_MouseMove(sender As Object, e As Windows.Forms.MouseEventArgs) Handles pnlSplit.MouseMove
        ' Moves are ignored unless the button went down on pnlSplit. The control that gets
        ' MouseDown captures the mouse, so MouseUp still clears mMouseDown when the button is
        ' released outside the splitter.
        If Not mMouseDown Then Exit Sub
    End Sub

    Private Sub Spliter_MouseUp(sender As Object, e As Windows.Forms.MouseEventArgs) Handles pnlSplit.MouseUp
        mMouseDown = False
        Cursor = Cursors.Default
    End Sub

    Private Sub pnlSplit_MouseEnter(sender As Object, e As EventArgs) Handles pnlSplit.MouseEnter
        Cursor = CursorFactory.CreateSplitArrowCursor()
    End Sub
    Private Sub pnlSplit_MouseLeave(sender As Object, e As EventArgs) Handles pnlSplit.MouseLeave
        Cursor = Cursors.Default
    End Sub

#End Region

#Region "Push"
    Public Sub GotoNotification(dev As AirDevice, notify As AirNotify)

    End Sub
#End Region


    Private Sub btnRetry_SizeChanged(sender As Object, e As EventArgs)
        ' sender must be an AirModelButtonAction, or the cast throws.
        CType(sender, AirModelButtonAction).RoundEdge()
    End Sub

    Private Sub frmNotify_SizeChanged(sender As Object, e As EventArgs)
        RefreshWeb()
    End Sub

    Private Sub RefreshWeb()
        ' SizeChanged also fires while the form is hidden, and nothing is refreshed then.
        If Not Visible Then Exit Sub

    End Sub

End Class
