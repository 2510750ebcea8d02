' Shows the call history of each connected phone, with one grid of all calls per phone and a
' second grid of missed calls for the main phone, plus a browser pane for the selected call. A
' retry or a device choice starts StartGetCallLog, whose worker thread reads a page of calls and
' hands it back through Invoke to EndGetCallLog, which appends rows through AddCallLog. Calls
' pushed to the application are inserted at the top of the same grids by OnCallBack. A deleted row
' is removed on the device on a pool thread and taken out of the grid on the form's thread.
' SwitchView decides which panel pnlMain shows, and mViewStyleNow records the view that is showing
' so that repeated requests for it are skipped.
Imports System.Threading
Imports System.ComponentModel
Imports quameVik.Android
Imports quameVik.CoreFoundation
Imports quameVik.Components

Public Class frmCallRecords
    Inherits frmAirBase
    Private Enum ViewStyle
        None
        NoDevice
        SelectedDevice
        Loading
        LoadingFailure
        NoRow
        NoSelectedRow
        SelectedRow
        NotSupportedDevice
        DeviceUpdate
        NoPermission
        NoRemotePermission
        NoBindingDevice
    End Enum
    Private mDeviceControl As AirDeviceControl

    ''' <summary>
    ''' Keyed by device serial number; in this form entries are only removed, before a reload
    ''' starts.
    ''' </summary>
    Private mDictCallLogCache As Dictionary(Of String, List(Of CallInfo))
    Private mDictThread As Dictionary(Of String, Thread)
    ''' <summary>
    ''' Main devices add their plain serial; other devices add keys of the form "serial,i" (see
    ''' InitDataGridTop).
    ''' </summary>
    Private mDictDevice As Dictionary(Of String, Integer)
    ''' <summary>
    ''' Serial numbers with a call-log load in flight; it is read and changed only on the form's
    ''' thread, because the worker reaches it through Invoke.
    ''' </summary>
    Private mListDeviceLoading As List(Of String)
    Private mAppUpdate As frmMsgCenterDeviceUpdate

    Private mPhoneDataAuth As frmPhoneDataAuth
    Private mRemotePhoneDataAuth As frmPhoneDataAuth
    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mConnectFailed As frmConnectFailedGuide
    ''' <summary>
    ''' Serial number, then contact Id, then contact. Once a serial is present, LoadContact skips
    ''' that device.
    ''' </summary>
    Private mDicHasPhoto As Dictionary(Of String, Dictionary(Of String, PhoneContact))
    Private mDicGetPhoto As Dictionary(Of String, Queue(Of tbDataGridViewCallRecordsRow))
    Private trmGetPhoto As Thread
    ''' <summary>
    ''' Contact Id whose details must be shown again once its photo arrives; RefreshContactPic
    ''' clears it after doing so.
    ''' </summary>
    Private mSelectedPhoneContactId As String
    Private mIsAddRow As Boolean
    ''' <summary>
    ''' Starts as None, the enum's default value, which the first SwitchView(ViewStyle.None) call
    ''' compares against.
    ''' </summary>
    Private mViewStyleNow As ViewStyle
    Private mDeviceLoadingState As Dictionary(Of String, Boolean)
    Private mTitle As AirModelTitle
    Private mPushTitle As frmPushReconnectTitle
    Private mTitleHeight As Integer
    Private mNotSupportedDevice As ucNotSupportDevice
    Private mNoDevice As ucNoBindingDevice

    Private blnAllChecked As Boolean
    ''' <summary>
    ''' The page size for every load, and also the row count at which RemoveDataGridViewRow fetches
    ''' one older call to refill the page.
    ''' </summary>
    Private mPageCount As Integer = 50
    Private mResourceManager As Resources.ResourceManager = My.Resources.ResourceManager
    Private mPnlCallInfo As Panel
    Private mWbCallInfo As tbWebBrowser
    ''' <summary>
    ''' Declared WithEvents; InitCallInfo points it at the same browser object as mWbCallInfo.
    ''' </summary>
    Private WithEvents wbChatRecords As tbWebBrowser
    Private mConInfo As CallInfo
    Private mAllCollection As New List(Of tbDataGridViewEx)
    ''' <summary>
    ''' Set when the form closes so that OnPhotoLoaded ignores contact events that still arrive.
    ''' </summary>
    Private aborgetPhot As Boolean
    Private index As Integer

    Private ReadOnly Property mPnlCallInfoContent As Panel
        Get
            Return mPnlCallInfo
        End Get
    End Property


#Region "MessageControl"
    Private mMessageControl As MessageControl
    Private dicToEndDevice As Dictionary(Of String, Boolean)
#End Region

#Region "splitter bar"
    Private mMousePoint As Point
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer
#End Region

    Public ReadOnly Property MDeviceControlProperty As AirDeviceControl
        Get
            Return mDeviceControl
        End Get
    End Property

    Private ReadOnly Property mApp As IApplication
        Get
            Return mApplication
        End Get
    End Property

    Public Sub New(mApplication As IApplication)
        MyBase.New(mApplication)
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The call order matters. SwitchView reads mDeviceSelectButton.Panel, so the selector has to
    ''' exist before the first SwitchView call.
    ''' </summary>
    Protected Overloads Overrides Sub InitControls()
        ' Measured while pnlTool still sits in tlpTitle, before it is moved into pnlDevice.
        mTitleHeight = pnlTool.Height + pnlPushTitle.Height

        InitDeviceSelectButton()
        ' Moves the tool panel out of the hidden title layout and into the device panel, next to
        ' the selector.
        Me.tlpTitle.Controls.Remove(pnlTool)
        Me.pnlDevice.Controls.Add(pnlTool)
        mDeviceSelectButton.BringToFront()


        Me.DoubleBuffered = True

        Me.BackColor = System.Drawing.Color.White
        InitFont()

        mDictCallLogCache = New Dictionary(Of String, List(Of CallInfo))
        mDictThread = New Dictionary(Of String, Thread)
        mDictDevice = New Dictionary(Of String, Integer)
        mListDeviceLoading = New List(Of String)

        mDicHasPhoto = New Dictionary(Of String, Dictionary(Of String, PhoneContact))
        mDicGetPhoto = New Dictionary(Of String, Queue(Of tbDataGridViewCallRecordsRow))
        trmGetPhoto = New Thread(AddressOf Me.GetDevContactPhoto)

        AddHandler mApp.ContactChanged, AddressOf OnPhotoLoaded
        AddHandler mApp.DevMgr.OnUnreadMsgChanged, AddressOf OnUnreadChanged

        InitCallInfo()
        InitMessageControl()
        Me.pnlSplit.BackColor = System.Drawing.Color.Transparent
        AddHandler mApp.ApplyCallBackEvent, AddressOf OnCallBack
        AddHandler mApp.MainForm.OnDeviceChanged, AddressOf OnDeviceChanged
        ' mViewStyleNow is still None at this point, so this call returns early. The NoDevice call
        ' that follows disables the selector and shows the no-device control.
        SwitchView(ViewStyle.None)
        SwitchView(ViewStyle.NoDevice)

        ' Photos and grids are created here for the devices the device manager already knows.
        InitDevices()


        AddHandler mApp.PushRcnectChanged, AddressOf RequestDeviceControl


    End Sub
    Private Sub InitFont()
        ' The casts select FontStyle.Regular (0) and GraphicsUnit.Point (3), which gives 10-point
        ' text.
        Me.lblNoRow.Font = New Font(Me.Font.FontFamily, 10, 0, 3, 134)
        Me.lblLoadingFailure.Font = New Font(Me.Font.FontFamily, 10, 0, 3, 134)
    End Sub

    Private Sub SwitchView(ByVal view As ViewStyle)
        SwitchView(view, False)
    End Sub

    ''' <summary>
    ''' blnRefresh forces the view to be rebuilt even when it is already showing. Without it, asking
    ''' again for the current view does nothing.
    ''' </summary>
    Private Sub SwitchView(view As ViewStyle, blnRefresh As Boolean)
        If view = mViewStyleNow AndAlso Not blnRefresh Then
            Return
        End If
        ' Stored before the Select runs, so that when InitSelectCallInfo asks for SelectedRow
        ' again, the nested call finds the view unchanged and returns.
        mViewStyleNow = view

        Dim pnlControl As Control = Nothing
        Select Case view

            Case ViewStyle.Loading
                RemoveHandler mApp.MainForm.Layout, AddressOf Me.btnRetry_SizeChanged
                ' The selector stays disabled until a later view turns it back on, so the device
                ' cannot change during a load.
                mDeviceSelectButton.Panel.Enabled = False
                pnlControl = pnlLoadingFail
            Case ViewStyle.LoadingFailure
                mDeviceSelectButton.Panel.Enabled = True
                pnlControl = pnlLoadingFail
            Case ViewStyle.DeviceUpdate
                pnlControl = pnlDeviceUpdate
            Case ViewStyle.NoRow
                mDeviceSelectButton.Panel.Enabled = True
                pnlControl = pnlNoCallLog
            Case ViewStyle.SelectedRow
                ' On a refresh the selector keeps whatever enabled state it had.
                If Not blnRefresh Then
                    mDeviceSelectButton.Panel.Enabled = True
                End If
                If mDeviceControl IsNot Nothing Then
                    ' Picks the grid that matches both the device control's serial and its
                    ' IsAllRecords flag. That grid's selection, or its first row, supplies the
                    ' details.
                    InitSelectCallInfo(pnlDatagridview.Controls.OfType(Of tbDataGridViewEx).Where(Function(dgv) dgv.IsAllRecord = mDeviceControl.IsAllRecords AndAlso dgv.DeviceInfo.SerialNumber = mDeviceControl.DeviceInfo.SerialNumber).FirstOrDefault(), mDeviceControl.DeviceInfo)
                End If
                pnlControl = pnlCallInfo

            Case ViewStyle.SelectedDevice
                pnlControl = pnlDatagridview

            Case ViewStyle.NotSupportedDevice
                pnlControl = mNotSupportedDevice
            Case ViewStyle.NoDevice
                mDeviceSelectButton.Panel.Enabled = False
                pnlControl = mNoDevice
            Case ViewStyle.NoPermission
                pnlControl = Me.pnlNoPermission
            Case ViewStyle.NoRemotePermission
                pnlControl = Me.pnlNoPermission
            ' Values with no Case here, such as NoSelectedRow and NoBindingDevice, also reach
            ' SetControlShow with Nothing.
            Case ViewStyle.None
                pnlControl = Nothing
        End Select

        SetControlShow(pnlMain, pnlControl)
    End Sub

    Private Sub ShowTitle()
        If Not Me.pnlTool.Visible Then
            Me.pnlTool.Visible = True
        End If
    End Sub

    Private Sub HideTitle()
        If Me.pnlTool.Visible Then
            Me.pnlTool.Visible = False
        End If
    End Sub

    Private Sub ShowPushTitle()
        pnlPushTitle.Visible = True
    End Sub
    Private Sub HidePushTitle()
        pnlPushTitle.Visible = False
    End Sub
    Private Sub OnTextChange(sender As Object, e As EventArgs)
        Dim dev = DirectCast(sender, ucMsgListDevice).Device

    End Sub

    Private Function CheckIsMoreDevice() As Boolean
        Return True
    End Function

    Private Sub InitDevices()
        If mApp.DevMgr.DeviceCount > 0 Then
            Dim arrDev = mApp.DevMgr.GetDevices()
            For Each dev In arrDev
                LoadContact(dev)
                InitDataGridTop(dev)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Once aborgetPhot is set, OnPhotoLoaded returns at once. The handler removals are wrapped in
    ''' Try, so a failure in one of them does not stop the close.
    ''' </summary>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
        aborgetPhot = True
        If mApp IsNot Nothing Then

            Try
                RemoveHandler mApp.ContactChanged, AddressOf OnPhotoLoaded
                RemoveHandler mApp.DevMgr.OnUnreadMsgChanged, AddressOf OnUnreadChanged
                RemoveHandler mApp.PushRcnectChanged, AddressOf RequestDeviceControl
            Catch

            End Try
        End If

    End Sub


    Protected Overrides Sub SetInterface()

    End Sub


    ''' <summary>
    ''' Runs once per device at most, since the first photo recorded for a device adds its serial. A
    ''' device whose model does not match, or that has no contacts with pictures, is scanned again
    ''' on the next call.
    ''' </summary>
    Private Sub LoadContact(dev As AirDevice)
        If Not mDicHasPhoto.ContainsKey(dev.SerialNumber) Then
            Dim objModel = AirModel.GetModel(dev.OSVersion, dev.Model)
            ' Only models whose HearBeatInterval equals 900000 have their contacts scanned here.
            If objModel.HearBeatInterval = 900000 Then


                For Each con As Contact In dev.Contacts.Values
                    If Not String.IsNullOrEmpty(con.PicPath) Then
                        RefreshContactPic(dev, con)
                    End If
                Next

            End If

        End If
    End Sub

    '加载设备联系人头像，在固件低版本也可拉取
    Public Sub OnPhotoLoaded(sender As Object, e As AirEventArgs)
        ' Events that carry a Device are ignored. The phone comes from EventData("device").
        ' EventData("contact") has to be a PhoneContact or Nothing, since the DirectCast throws
        ' InvalidCastException for any other type.
        If Not aborgetPhot Then
            If e.Device Is Nothing Then
                Dim contact As Contact = DirectCast(e.EventData("contact"), PhoneContact)
                If contact Is Nothing OrElse String.IsNullOrEmpty(contact.PicPath) OrElse Not System.IO.File.Exists(contact.PicPath) Then
                    Return
                End If
                RefreshContactPic(DirectCast(e.EventData("device"), AirDevice), contact)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records the contact under its device, ignoring a duplicate Id, then updates the photo of the
    ''' all-records row for that contact's main number.
    ''' </summary>
    Private Sub RefreshContactPic(dev As AirDevice, con As Contact)
        If dev Is Nothing OrElse con Is Nothing Then
            Return
        End If
        Dim dic As Dictionary(Of String, PhoneContact)
        If Not mDicHasPhoto.ContainsKey(dev.SerialNumber) Then
            dic = New Dictionary(Of String, PhoneContact)
            mDicHasPhoto.Add(dev.SerialNumber, dic)


        Else
            dic = mDicHasPhoto.Item(dev.SerialNumber)

        End If
        If Not dic.ContainsKey(con.Id) Then
            dic.Add(con.Id, con)
        End If

        Dim dgv = GetDataGridViewByDev(dev, True)
        If dgv IsNot Nothing Then
            For Each row As tbDataGridViewCallRecordsRow In dgv.Rows
                ' Only the first row whose ShowingCallInfo equals the contact's main info is
                ' updated, because of the Exit For below.
                If row.ShowingCallInfo = con.CtctInfoMain Then
                    Dim objCon As Contact = Nothing
                    If dev.Contacts.TryGetValue(con.Id, objCon) Then
                        ' The picture path comes from the device's own contact entry, not from the
                        ' object that was passed in.
                        row.mPhotoId = objCon.PicPath
                        ' If this contact was waiting to be displayed, its details are rendered
                        ' again with the new photo and the wait is cleared.
                        If con.Id = mSelectedPhoneContactId Then
                            ShowCallInfo(row.CallInfo)
                            mSelectedPhoneContactId = Nothing

                        End If
                    End If
                    Exit For
                End If
            Next

        End If

    End Sub

    Private Sub OnUnreadChanged(sender As Object, e As AirUnreadMsgArgs)

        InitUnreadCount()
    End Sub

    Private Sub InitUnreadCount()

    End Sub

    Public Overrides Sub OnSelectedChanged()
        MyBase.OnSelectedChanged()

        ' pnlShowAllDevice is passed only as the sender. OnSelectDevice always acts on the device
        ' chosen in the selector.
        If tbSelected Then
            OnSelectDevice(Me.pnlShowAllDevice, EventArgs.Empty)
            InitUnreadCount()
        End If

    End Sub
    Public Sub ClearDeviceUnreadCount()

        InitUnreadCount()
    End Sub

#Region "device select"
    Private Sub InitDeviceSelectButton()


        mDeviceSelectButton = New frmDeviceSelectButton(mApp)

        ' The title layout is hidden, and the selector draws itself into pnlDevice.
        Me.tlpTitle.Visible = False
        mDeviceSelectButton.InitControl(Me.pnlDevice)

        AddHandler mDeviceSelectButton.OnSelectDevice, AddressOf OnSelectDevice
        AddHandler mDeviceSelectButton.OnDeviceSelectedChange, AddressOf OnDeviceSelectedChange

    End Sub

    Private Sub OnSelectDevice(sender As Object, e As EventArgs)
        InitDevice(mDeviceSelectButton.Device)
    End Sub

    Private Sub mDeviceSelectButton_OnDeviceSelectedChange(sender As Object, e As AirEventArgs)

    End Sub

    Private Sub OnDeviceSelectedChange(sender As Object, e As AirEventArgs)
    End Sub

    ''' <summary>
    ''' Brings the device's all-records grid to the front of the stacked, fill-docked grids. Its
    ''' missed-calls grid keeps its place.
    ''' </summary>
    Private Sub InitDevice(dev As AirDevice)
        ' ToList takes a snapshot first, since BringToFront changes the order of
        ' pnlDatagridview.Controls.
        pnlDatagridview.Controls.OfType(Of tbDataGridViewEx).ToList().ForEach(
            Sub(dgv)
                If dgv.IsAllRecord AndAlso dgv.DeviceInfo.SerialNumber = dev.SerialNumber Then
                    dgv.BringToFront()
                    RequestDeviceControl(dev)
                    Dim intUnread = mApp.DevMgr.GetUnreadMsgCount(dev.SerialNumber)

                End If

            End Sub)
    End Sub

    Private Sub InitDataGridTop(dev As AirDevice)
        If mDictDevice.ContainsKey(dev.SerialNumber) Then
            Return
        End If
        ' The main device gets two grids: the unfiltered one and the one with the "Missed Calls"
        ' filter. Other devices get only the unfiltered grid.
        If dev.IsMainDevice Then
            mDictDevice.Add(dev.SerialNumber, 0)
            InitDataGrid(dev, "")

            InitDataGrid(dev, "Missed Calls")


        Else

            ' Example: with 2 keys already present, intIndex is 4, so the keys "SN,0" to "SN,4"
            ' are added, each with the value 4.
            Dim intIndex = mDictDevice.Count * 2
            For i = 0 To intIndex
                mDictDevice.Add(dev.SerialNumber + "," + i.ToString, intIndex)
            Next
            InitDataGrid(dev, "")
        End If
    End Sub

    Private Function GetDataGridViewByDev(dev As AirDevice, isAllRecord As Boolean) As tbDataGridViewEx
        If dev Is Nothing Then
            Return Nothing
        End If

        ' Rows without a device are skipped. When no grid matches the serial and the flag, the
        ' result is Nothing.
        Return Me.pnlDatagridview.Controls.OfType(Of tbDataGridViewEx)().Where(Function(dgv) dgv IsNot Nothing AndAlso dgv.DeviceInfo IsNot Nothing AndAlso dgv.DeviceInfo.SerialNumber = dev.SerialNumber AndAlso dgv.IsAllRecord = isAllRecord).FirstOrDefault()
    End Function

    Private Function GetPanelByDev(dev As AirDevice, isAllRecord As Boolean) As Panel

        Dim dgv = GetDataGridViewByDev(dev, isAllRecord)

        If dgv Is Nothing Then
            Return Nothing
        End If
        ' Grids are added directly to pnlDatagridview, so any device that has a grid gets that
        ' panel back.
        Return dgv.Parent
    End Function


    Private Function CreateToolbarItem(ByVal pnlToolTemp As Panel, ByVal strName As String _
                          , ByVal strText As String, ByVal fntText As Font, ByVal icon As Image _
                          , ByVal arrType() As Type,
                          ByVal defaultSize As Size _
                              , ByVal iconUncheck As Image, Optional iconReadOnly As Image = Nothing, Optional ByVal menuClick As EventHandler = Nothing,
                          Optional ByVal args As Object = Nothing, Optional ByVal blnIsMainItem As Boolean = True) As tbRadioButton
        Dim btnTool As tbRadioButton = New tbRadioButton()
        Dim size As Size = defaultSize
        btnTool.Args = args
        btnTool.Name = strName
        btnTool.Dock = System.Windows.Forms.DockStyle.Left
        btnTool.ImageAlign = ContentAlignment.MiddleLeft
        btnTool.BackColor = System.Drawing.Color.Transparent
        btnTool.TextAlign = ContentAlignment.MiddleCenter
        btnTool.BindingText = strText
        btnTool.TextOffSet = 5
        btnTool.IsMainItem = blnIsMainItem
        btnTool.Font = fntText
        ' Only whether defaultSize is empty is used. An empty size gives an auto-sized text button
        ' with no images; any other size binds the three images.
        If size.IsEmpty Then
            btnTool.AutoSize = True
        Else

            btnTool.BindingImage = icon
            btnTool.CheckedImage = iconReadOnly
            btnTool.UncheckedImage = iconUncheck

        End If
        pnlToolTemp.Controls.Add(btnTool)
        ' When both are supplied, ToolItem_Click is attached before menuClick, so Click runs them
        ' in that order.
        If arrType IsNot Nothing Then AddHandler btnTool.Click, AddressOf ToolItem_Click
        If menuClick IsNot Nothing Then
            AddHandler btnTool.Click, menuClick
        End If
        Return btnTool
    End Function


    Private Sub ToolItem_Click(sender As System.Object, e As System.EventArgs)

    End Sub


    Private Sub SetDeviceBring2Front(dev As AirDevice, isAllRecord As Boolean)

    End Sub
#End Region

#Region "core"
    Private Sub InitSelectCallInfo(dgv As tbDataGridViewEx, dev As AirDevice)
        ' With no grid, or a grid with no rows, the form shows the no-call-log view and the tool
        ' title.
        If dgv Is Nothing OrElse dgv.Rows.Count = 0 Then
            SwitchView(ViewStyle.NoRow)
            Me.ShowTitle()
            Exit Sub
        Else
            SwitchView(ViewStyle.SelectedRow)
        End If

        Dim count = dgv.Rows.Count

        ' The details of the first selected row are shown, and the method stops there.
        For i = 0 To count - 1
            Dim row = dgv.Rows(i)
            If row.Selected Then
                Dim info = DirectCast(row.Tag, CallInfo)
                ShowCallInfo(info)
                Exit Sub
            End If
        Next
        SwitchView(ViewStyle.NoSelectedRow)


        ' Selecting row 0 raises SelectionChanged, and SelectRow then shows that row's details.
        dgv.Rows(0).Selected = True
        dgv.FirstDisplayedScrollingRowIndex = 0

    End Sub

    Private Sub btnRetry_SizeChanged(sender As System.Object, e As System.EventArgs) Handles btnRetry.SizeChanged
    End Sub


    ''' <summary>
    ''' All three retry buttons, and each grid's refresh button, reload the first page of the device
    ''' currently in the selector.
    ''' </summary>
    Private Sub btnRetry_Click(sender As System.Object, e As System.EventArgs) Handles btnRetry.Click, btnNoRowRetry.Click, btnNoPermissionRetry.Click

        Dim dev = mDeviceSelectButton.Device

        ' The page size that is actually requested is mPageCount, which GetCallLog reads itself.
        StartGetCallLog(dev, 0, mPageCount)

    End Sub

    ''' <summary>
    ''' Loading is guarded per serial number. A second request while one is in flight returns
    ''' without starting a thread. The entry is removed in EndGetCallLog, or when the phone does not answer.
    ''' </summary>
    Private Sub StartGetCallLog(dev As AirDevice, inOffset As Integer, inPcount As Integer)


        ' The check and the Add run on the calling thread, before the worker starts.
        If mListDeviceLoading.Contains(dev.SerialNumber) Then Return

        mListDeviceLoading.Add(dev.SerialNumber)
        Dim thd As Thread = New Thread(New ParameterizedThreadStart(AddressOf GetCallLog))
        thd.Start(dev)

    End Sub
    ''' <summary>
    ''' Runs on the background thread started in StartGetCallLog; EndGetCallLog fills the grids on
    ''' the form's thread.
    ''' </summary>
    Private Sub GetCallLog(obObject As Object)
        ' The only work done off the form's thread is dev.GetCallLog. Every change to the form's
        ' state is made inside Invoke.
        Dim dev As AirDevice = CType(obObject, AirDevice)
        Dim log As CallLog
        Try
            log = dev.GetCallLog(mPageCount)
        Catch ex As InvalidOperationException ' the phone does not answer (a WebException is one) or refuses
            ' Invoke blocks the worker until the guard entry is removed on the form's thread, so a
            ' retry is accepted again after this.
            Me.Invoke(Sub()
                          mListDeviceLoading.Remove(dev.SerialNumber)
                          ShowFailure(dev)
                      End Sub)
            Return
        End Try
        ' A result is handed over only when GetCallLog returned without an exception.
        Me.Invoke(Sub() EndGetCallLog(dev, log))

    End Sub

    Private Sub EndGetCallLog(dev As AirDevice, logNew As CallLog)


        ' Rows that are already in the grids stay there, and the new page is appended after them.
        Dim infs = logNew.CallInfos

        If Not dev.IsMainDevice Then

            Dim dgv = GetDataGridViewByDev(dev, True)

            ' The loading flag is cleared before the grid check, so a device without a grid is
            ' still released for the next load.
            If mListDeviceLoading.Contains(dev.SerialNumber) Then
                mListDeviceLoading.Remove(dev.SerialNumber)
                ShowSucceed(dev)
            End If

            If dgv Is Nothing Then
                Return

            End If

            ' isSuspendLayoutBySelf is True, so AddCallLog leaves layout suspension to this loop,
            ' and rows are appended in the order CallInfos gives.
            For Each info In infs
                AddCallLog(dev, info, dgv, False, True)
            Next
            dgv.Dock = DockStyle.Fill
        Else


            Dim dgvAll = GetDataGridViewByDev(dev, True)

            Dim dgvMiss = GetDataGridViewByDev(dev, False)

            If mListDeviceLoading.Contains(dev.SerialNumber) Then
                mListDeviceLoading.Remove(dev.SerialNumber)
                ShowSucceed(dev)
            End If

            If dgvAll Is Nothing Then
                Return

            End If


            ' The two-grid overload of AddCallLog copies missed and unanswered incoming calls into
            ' dgvMiss. A dgvMiss of Nothing is tolerated, because AddCallLog returns on a Nothing
            ' grid.
            For Each info In infs
                AddCallLog(dev, info, dgvAll, dgvMiss, False, True)
            Next
            dgvAll.Dock = DockStyle.Fill

            SetDeviceBring2Front(dev, True)
        End If




    End Sub

    Private Function GetCallInfoJson(ciConInfo As CallInfo) As String
        ' Builds an object literal with single-quoted values. text and number both carry
        ' CTctInfoMain. Missed incoming calls give "Missed" as the duration.
        Dim strJson As String = "{ "
        strJson = String.Concat(strJson, "text:'", ciConInfo.CTctInfoMain, "',")
        strJson = String.Concat(strJson, "tempId:'", ciConInfo.Id, "',")
        strJson = String.Concat(strJson, "picPath:'", GetPicPath(ciConInfo.ConInfo), "',")
        strJson = String.Concat(strJson, "type:'", GetPhonType(ciConInfo.PsMngrType), "',")
        strJson = String.Concat(strJson, "number:'", ciConInfo.CTctInfoMain, "',")
        strJson = String.Concat(strJson, "timespan:'", GetCallTimeSpan(ciConInfo.CallTime.ToLocalTime()), "',")
        strJson = String.Concat(strJson, "duration:'", If(ciConInfo.CallType = CallType.CLT_MISSED_INCOMING, "Missed", ciConInfo.CallTimeSpan.ToString()), "',")
        ' Removes the comma after the last value, so the result ends "...duration:'Missed' }".
        Return strJson.TrimEnd(","c) + " }"
    End Function

    Private Function GetPhonType(ByVal strOldType As String) As String

        ' This one constant is itself the resource key. Every other type string has its first and
        ' last characters stripped, so "[Home]" becomes the key "Home". A string shorter than two
        ' characters makes Remove throw ArgumentOutOfRangeException.
        If strOldType = ConstValue.ADDRESSBOOK_PHONE_PERSONAL_WORK Then
            Return mResourceManager.GetString(strOldType)
        End If
        Dim strNew As String = strOldType.Remove(0, 1)
        strNew = strNew.Remove(strNew.Length - 1, 1)
        ' ResourceManager.GetString returns Nothing when the key has no entry.
        Return mResourceManager.GetString(strNew)
    End Function

    Private Function GetCallTimeSpan(ByVal callTimeSpan As Date) As String
        ' Builds local midnight of today as text, then formats both values with the default
        ' ToString.
        Dim strSystemNow As String = DateTime.Now.ToString("yyyy-MM-dd")
        strSystemNow += " 00:00:00"
        Dim strNow As String = DateTime.Parse(strSystemNow).ToString
        Dim strCallTimeSpan As String = DateTime.Parse(callTimeSpan.ToString).ToString

        ' The two strings are compared as text, not as dates. At or after midnight, the call shows
        ' its short time ("t"); otherwise it shows its short date ("d").
        If strCallTimeSpan >= strNow Then
            Return callTimeSpan.ToString("t")
        Else
            Return callTimeSpan.ToString("d")
        End If
    End Function

    Private Function GetPicPath(ciConInfo As CallInfo) As String
        If ciConInfo Is Nothing Then Return Nothing
        ' The contact is looked up on mApp.DeviceNow, not on the device the call belongs to. If
        ' there is no contact Id or no current device, the default contact image is returned.
        If String.IsNullOrEmpty(ciConInfo.ContactId) OrElse mApp.DeviceNow Is Nothing Then
            Return ResPonsitory.GetResourceImage("contacts_default_img")
        Else
            Dim con As Contact = Nothing
            If mApp.DeviceNow.Contacts.TryGetValue(ciConInfo.ContactId, con) Then
                For Each numInfo In con.Numbers
                    ' Takes the picture of the contact's number that equals the call's main
                    ' number, but only when that file exists on disk. Otherwise the default image
                    ' is used.
                    If numInfo.Number = ciConInfo.CTctInfoMain AndAlso Not String.IsNullOrEmpty(numInfo.PicPath) AndAlso System.IO.File.Exists(numInfo.PicPath) Then
                        Return numInfo.PicPath
                    End If
                Next
            End If
            Return ResPonsitory.GetResourceImage("contacts_default_img")
        End If
    End Function

    Private Sub ShowCallInfo(info As CallInfo)

        InitWbsCallInfoResize()
        ' A call of Nothing hides the details panel, leaving the browser as it was.
        If info Is Nothing Then
            mPnlCallInfo.Visible = False
            Return
        Else
            mPnlCallInfo.Visible = True
        End If

        mConInfo = info
        Console.WriteLine(info.ConInfo)
        Console.WriteLine("ShowCallInfo mPnlCallInfoContent.IsDisposed: {0}", mPnlCallInfoContent.IsDisposed)
        ' Invoke runs the loading on the panel's thread. The IsDisposed check inside covers a
        ' panel disposed before the delegate runs.
        mPnlCallInfoContent.Invoke(Sub()

                                       If mPnlCallInfoContent.IsDisposed Then Return

                                       InitWbsSize()
                                       ' Resets the counter before the browser loads this number's
                                       ' call history.
                                       index = 1
                                       wbChatRecords.LoadChatContent(info.Phone, info.CallType)
                                       Me.wbChatRecords.SetIfreameScroll()
                                   End Sub)

    End Sub

    Private Sub InitCallInfo()

        ' The details are built inside their own panel, placed within pnlCallInfo, and the browser
        ' fills that panel.
        mPnlCallInfo = New Panel()
        mWbCallInfo = New tbWebBrowser(mApp)
        Me.pnlCallInfo.Controls.Add(mPnlCallInfo)
        mPnlCallInfo.Dock = DockStyle.Fill

        AddHandler Me.pnlCallInfo.SizeChanged, AddressOf wbChat_SizeChanged

        mWbCallInfo.Dock = System.Windows.Forms.DockStyle.Fill
        mPnlCallInfo.Controls.Add(mWbCallInfo)
        ' Index 0 puts the panel at the front of the z-order, so it is docked last and fills
        ' whatever space is left.
        Me.pnlCallInfo.Controls.SetChildIndex(mPnlCallInfo, 0)
        ' JsHead must be assigned before any content is loaded through wbChatRecords.
        mWbCallInfo.JsHead = My.Resources.Res_JsCore_frmCallRecords
        InitWbsSize()
        Me.pnlCallInfo.BackColor = System.Drawing.Color.White

        wbChatRecords = mWbCallInfo


    End Sub
    Private Sub wbChat_SizeChanged(sender As Object, e As EventArgs)

        InitWbsCallInfoResize()
    End Sub
    Private Sub wbChat_NewMessage(sender As tbWebBrowser, strMessage As String)
    End Sub

    Private Sub InitWbsCallInfoResize()

        Dim intHeight As Integer = Me.pnlMain.Height
        Dim height As Integer = Me.pnlCallInfo.Height - 14 + 12
    End Sub


    Private Sub InitWbsSize()
        InitWbsCallInfoResize()
    End Sub
    Private Function GetPhone(strMessage) As String
        Return strMessage
    End Function

    Private Sub InitDataGrid(dev As AirDevice, strName As String)

        Dim dgv As tbDataGridViewEx = Nothing

        ' One grid per device and filter. All of them fill pnlDatagridview and sit on top of one
        ' another, and z-order decides which one is visible.
        dgv = New tbDataGridViewEx(mApp, dev)
        dgv.Filter = strName
        dgv.Dock = DockStyle.Fill
        dgv.BackgroundColor = System.Drawing.SystemColors.ButtonFace

        Me.pnlDatagridview.Controls.Add(dgv)
        AddHandler dgv.MouseEnter, AddressOf dgvData_MouseEnter
        AddHandler dgv.Scroll, AddressOf dgvData_Scroll

        AddHandler dgv.SelectionChanged, AddressOf mDgvContact_SelectionChanged
        ' This reloads the selector's device, which need not be the grid's own device.
        AddHandler dgv.mRefreshBtn.Click, AddressOf btnRetry_Click

        AddHandler dgv.LoadFailedButtonClick, AddressOf dgvData_LoadFailedButtonClick

        ' Each grid created here is also kept in mAllCollection.
        mAllCollection.Add(dgv)

    End Sub

    Private Sub dgvData_MouseEnter(sender As Object, e As EventArgs)

    End Sub

    Private Sub mDgvContact_SelectionChanged(sender As Object, e As EventArgs)
        ' The sender is cast to DataGridView, then passed on as a tbDataGridViewEx.
        SelectRow(DirectCast(sender, DataGridView))
    End Sub

    Private Sub SelectRow(dgvContact As tbDataGridViewEx)

        If dgvContact.Rows.Count = 0 Then
            SwitchView(ViewStyle.NoRow)
            Me.ShowTitle()
            Exit Sub
        Else
            ' SwitchView rebuilds the details only when the view changes. After that, selection
            ' changes show their row's details directly below.
            SwitchView(ViewStyle.SelectedRow)
            Me.HideTitle()
        End If

        If dgvContact.SelectedRows.Count = 0 Then
            Return
        End If
        ' Only the first selected row is shown, even if several rows are selected.
        Dim row = dgvContact.SelectedRows.Item(0)

        Dim clCallInfo = DirectCast(row.Tag, CallInfo)
        ShowCallInfo(clCallInfo)
    End Sub

    Private Sub RemoveDataGridViewRow(dev As AirDevice, inIndex As Integer, clCallInfo As CallInfo)

        Dim dgvAll = GetDataGridViewByDev(dev, True)
        If dgvAll Is Nothing Then
            Return
        End If

        Dim lockObject As New Object


        SyncLock lockObject
            Dim intRowSelect As Integer = 0
            Dim intIndexFind As Integer = 0
            ' Nothing is removed unless the all-records grid has a selected row.
            If dgvAll.SelectedRows.Count = 0 Then
                Return
            End If
            ' inIndex is the index captured when the row raised DeleteEvent, possibly in the
            ' missed-calls grid, and it is applied here to the all-records grid.
            Dim findRow As tbDataGridViewCallRecordsRow = DirectCast(dgvAll.Rows(inIndex), tbDataGridViewCallRecordsRow)
            If findRow Is Nothing Then Return
            Dim intIndex As Integer = intIndexFind
            Dim phoneFind As String = findRow.Phone
            If clCallInfo.CallType = CallType.CLT_MISSED_INCOMING Then


                ' For a missed call, the row above the previous selection is selected next. If row
                ' 3 was selected, row 2 becomes selected; row 0 stays at 0.
                For Each row As DataGridViewRow In dgvAll.Rows
                    If row.Selected Then
                        intRowSelect = row.Index
                        Exit For
                    End If
                Next
                dgvAll.Rows.Remove(findRow)
                If dgvAll.Rows.Count > 0 Then
                    intRowSelect = intRowSelect - 1
                    If intRowSelect < 0 Then intRowSelect = 0
                    dgvAll.Rows(intRowSelect).Selected = True
                    ShowCallInfo(DirectCast(dgvAll.Rows(intRowSelect).Tag, CallInfo))
                Else
                    SwitchView(ViewStyle.NoSelectedRow)

                End If
            Else


                ' When the grid holds exactly one page (50 rows), the next call older than the
                ' deleted row is fetched and appended, so the page stays full.
                If dgvAll.Rows.Count = mPageCount AndAlso phoneFind IsNot Nothing Then
                    Dim dtmBefore As DateTime = findRow.Time
                    Dim ciNextInfo = mDeviceSelectButton.Device.GetCallInfoById(findRow.Phone, mPageCount, dtmBefore)
                    If ciNextInfo IsNot Nothing Then
                        Dim infos = mDeviceSelectButton.Device.GetCallInfos(ciNextInfo)
                        If infos.Any() Then
                            AddCallLog(dev, infos(0), dgvAll, False, True)
                        End If
                    End If
                End If

                dgvAll.Rows.Remove(findRow)

                If dgvAll.Rows.Count > 0 Then
                    ' In this branch intRowSelect is still 0, so after the removal row 0 is
                    ' selected and shown.
                    intRowSelect = intRowSelect - 1
                    If intRowSelect < 0 Then intRowSelect = 0
                    dgvAll.Rows(intRowSelect).Selected = True
                    ShowCallInfo(DirectCast(dgvAll.Rows(intRowSelect).Tag, CallInfo))
                Else
                    SwitchView(ViewStyle.NoSelectedRow)

                End If
            End If
        End SyncLock
    End Sub


    Private Sub SetDataGridViewRowVisible(dev As AirDevice, inIndex As Integer, clCallInfo As CallInfo, visible As Boolean)

        Dim dgvAll = GetDataGridViewByDev(dev, True)
        If dgvAll Is Nothing Then
            Return
        End If

        Dim lockObject As New Object
        SyncLock lockObject
            Dim intRowSelect As Integer = 0


            Dim intIndexFind As Integer = 0

            ' The index is applied to the all-records grid without a range check.
            Dim findRow As tbDataGridViewCallRecordsRow = DirectCast(dgvAll.Rows(inIndex), tbDataGridViewCallRecordsRow)
            findRow.Visible = visible
        End SyncLock
    End Sub

    Private Sub AddCallLog(dev As AirDevice, info As CallInfo, dgvAll As tbDataGridViewEx, dgvMiss As tbDataGridViewEx, isInsertFirst As Boolean, isSuspendLayoutBySelf As Boolean)

        AddCallLog(dev, info, dgvAll, isInsertFirst, isSuspendLayoutBySelf)
        ' Example: an incoming call with no Duration is treated as unanswered and goes into both
        ' grids; an answered incoming call goes only into the all-records grid.
        If (info.CallType = CallType.CLT_MISSED_INCOMING) OrElse (info.CallType = CallType.CLT_INCOMING AndAlso Not info.Duration.HasValue) Then
            AddCallLog(dev, info, dgvMiss, isInsertFirst, isSuspendLayoutBySelf)
        End If


    End Sub

    Private Sub AddCallLog(dev As AirDevice, info As CallInfo, dgv As tbDataGridViewEx, isInsertFirst As Boolean, isSuspendLayoutBySelf As Boolean)

        ' A missing grid is skipped silently, so callers may pass the result of a lookup that
        ' found nothing.
        If dgv Is Nothing Then Return
        Dim imgThumbnailIcon As String = ""

        Dim strTitle As String = ""

        Dim imgCallIcon As String = ""
        Dim objContact As Contact = Nothing

        Dim row As New tbDataGridViewCallRecordsRow(mApp)

        AddHandler row.DeleteEvent, AddressOf tbDataGridViewCallRecordsRow_DeleteEvent


        ' A photo is set only when the call's contact exists on this device.
        If dev.Contacts.TryGetValue(info.ContactId, objContact) Then
            row.mPhotoId = GetPicPath(info)
        End If

        row.CallInfo = info
        row.IsAllRecord = dgv.IsAllRecord


        ' When the caller manages layout (isSuspendLayoutBySelf True), this method neither
        ' suspends nor resumes the grid's layout.
        If Not isSuspendLayoutBySelf AndAlso Not dgv.IsLayoutSuspended Then

            dgv.SuspendLayout()
        End If

        ' The grid is hidden while the row goes in and shown again at the end, whatever its
        ' visibility was before.
        dgv.Visible = False
        Dim blnSelect As Boolean = False
        Dim intIndex As Integer = -1

        ' Pushed calls go in at the top and are left unselected; loaded pages are appended at the
        ' bottom.
        If isInsertFirst Then
            dgv.Rows.Insert(0, row)
            row.Selected = False

        Else

            dgv.Rows.Add(row)

        End If

        If Not isSuspendLayoutBySelf AndAlso dgv.IsLayoutSuspended Then
            dgv.ResumeLayout()

        End If
        dgv.Visible = True
    End Sub

    Private Sub tbDataGridViewCallRecordsRow_DeleteEvent(sender As Object, e As EventArgs)
        Dim row = DirectCast(sender, tbDataGridViewCallRecordsRow)

        Dim table = GetDataGridViewByDev(row.CallInfo.Device, row.IsAllRecord)
        ' The row's position is captured now, before the deletion runs on a pool thread.
        Dim index = table.Rows.IndexOf(row)
        ' The array order (call info, all-records flag, index) must match the positions that
        ' DoDelteCallLog unpacks.
        ThreadPool.QueueUserWorkItem(AddressOf DoDelteCallLog, {row.CallInfo, row.IsAllRecord, index})

    End Sub

    Private Sub DoDelteCallLog(state As Object)
        Dim tempState As Object() = DirectCast(state, Object())
        Dim info As CallInfo = DirectCast(tempState(0), CallInfo)
        Dim isAllRecord As Boolean = CBool(tempState(1))
        Dim index As Integer = CInt(tempState(2))

        ' Runs on a pool thread. The device decides whether the deletion succeeded.
        Dim isSucceed As Boolean = info.Device.DeletedCallInfo(isAllRecord, info.ConInfo)

        ' BeginInvoke returns without waiting. A failed deletion leaves the grid unchanged.
        Me.BeginInvoke(Sub() DeleteInvoke2Form(index, isSucceed, info.Device, info))

    End Sub

    Private Sub DeleteInvoke2Form(index As Integer, isDeleteSucceed As Boolean, dev As AirDevice, ciCallInfo As CallInfo)
        If isDeleteSucceed Then
            RemoveDataGridViewRow(dev, index, ciCallInfo)
        End If
    End Sub


    Private Sub dgvData_LoadFailedButtonClick(sender As Object, e As EventArgs)
        ' The grid raises this event with its device as the sender.
        Dim dev = DirectCast(sender, AirDevice)


        If dev IsNot Nothing Then
            ' The cached log is dropped before reloading. If a load is already in flight,
            ' StartGetCallLog ignores the request.
            mDictCallLogCache.Remove(dev.SerialNumber)

            ShowLoading(dev)
            StartGetCallLog(dev, 0, mPageCount)
        End If
    End Sub

    Private Sub dgvData_Scroll(sender As Object, e As ScrollEventArgs)

    End Sub

    Private Sub OnCallBack(sender As Object, e As AirEventArgs)

        Dim args = TryCast(e, AirPhoneEventArgs)
        ' Only pushed calls carry a call; the account's other pushes come here too.
        If args Is Nothing Then Return
        Dim info = args.CallInfo
        Dim dev = args.Device

        ' Incoming and missed calls go to the top of the all-records grid. AddCallLog also puts
        ' missed and unanswered ones into the missed-calls grid.
        If info.CallType = CallType.CLT_MISSED_INCOMING OrElse info.CallType = CallType.CLT_INCOMING Then
            Dim dgvAll As tbDataGridViewEx = GetDataGridViewByDev(dev, True)
            Dim dgvMiss As tbDataGridViewEx = GetDataGridViewByDev(dev, False)
            AddCallLog(dev, info, dgvAll, dgvMiss, True, False)

        End If
        ' Outgoing calls go only to the all-records grid, and calls to short-code numbers are not
        ' added. Other call types are ignored.
        If info.CallType = CallType.CLT_OUTGOING AndAlso info.PsMngrType <> PhoneNumberType.CIPM_TYP_PHONE_SHORT_CODE Then
            Dim dgvAll = GetDataGridViewByDev(dev, True)
            AddCallLog(dev, info, dgvAll, True, False)
        End If

    End Sub

    ''' <summary>The phone chosen in the main window: the selector shows it and its calls come to the front.</summary>
    Private Sub OnDeviceChanged(sender As Object, e As AirEventArgs)
        ClearDeviceUnreadCount()
        mDeviceSelectButton.SelectDevice(e.Device)
        InitDevice(e.Device)
    End Sub
#End Region


#Region "InitMessageControl"
    Private Sub InitMessageControl()

        ' Show and hide notifications from the message control are routed to the two handlers
        ' below.
        mMessageControl = New MessageControl(mApp)
        AddHandler mMessageControl.ShowMessageEvent, AddressOf mMessageControl_ShowMessageEvent
        AddHandler mMessageControl.HideMessageEvent, AddressOf mMessageControl_HideMessageEvent
    End Sub

    Private Sub mMessageControl_ShowMessageEvent(sender As Object, e As MessageInfo)

    End Sub

    Private Sub mMessageControl_HideMessageEvent(sender As Object, e As MessageInfo)
    End Sub

    Private Sub ShowLoading(dev As AirDevice)
        ' Forgets the cached log so that the next load starts from an empty cache.
        If mDictCallLogCache.ContainsKey(dev.SerialNumber) Then
            mDictCallLogCache.Remove(dev.SerialNumber)
        End If

    End Sub

    Private Sub ShowSucceed(dev As AirDevice)

    End Sub

    Private Sub ShowToEnd(dev As AirDevice)

    End Sub

    Private Sub ShowFailure(dev As AirDevice)


    End Sub
#End Region

#Region "splitter"
    Private Sub Spliter_MouseDown(sender As Object, e As MouseEventArgs)
        mMouseDown = True
        ' The press point is kept in the splitter's own coordinates, and each move is measured
        ' from it.
        mMousePoint = New Point(e.X, e.Y)
    End Sub

    Private Sub Spliter_MouseMove(sender As Object, e As MouseEventArgs)
        If Not mMouseDown Then
            Return
        End If
        Dim WidthNow = Me.pnlDevice.Width

        ' Example: with a width of 200, a press at X=3 and a move to X=13, the new width is 210,
        ' before the clamp to mMinWidth and mMaxWidth.
        WidthNow = WidthNow + e.X - mMousePoint.X
        If WidthNow < mMinWidth Then
            WidthNow = mMinWidth
        ElseIf WidthNow > mMaxWidth Then
            WidthNow = mMaxWidth
        End If

        Me.pnlDevice.Width = WidthNow
    End Sub

    Private Sub Spliter_MouseUp(sender As Object, e As MouseEventArgs)
        mMouseDown = False

    End Sub

    Private Sub pnlSplit_MouseEnter(sender As Object, e As EventArgs)
        ' Changes the cursor while the pointer is over the splitter; MouseLeave restores the
        ' default.
        Me.Cursor = Cursors.NoMove2D
    End Sub
    Private Sub pnlSplit_MouseLeave(sender As Object, e As EventArgs)

        Me.Cursor = Cursors.Default
    End Sub

#End Region


End Class
