' Shows one embedded file manager form for each selected device, with status panels around it that
' are chosen from that device's state. InitControls builds the device control, both title bars,
' the hidden overlays and the dictionaries, and SetInterface then opens the devices. A selection
' goes through SeletedDevice into ShowSelectDevice, which picks a ViewStyle and applies it with
' SwitchView before the device's frmAndroidFile is brought to the front. SwitchView writes
' mViewStyleNow and ShowSelectDevice reads it to decide whether to re-read device state. Three
' mouse handlers share mMouseDown and mMousePoint to track splitter drags.
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.CoreFoundation
Imports quameVik.Device

Public Class frmFile
    Inherits frmAirBase

    ''' <summary>
    ''' Filled by ShowSelectDevice from dev.GetSelectedRowData when the device reports a selected
    ''' row index of zero or more. A Nothing result there turns the view into NoSelectedRow instead
    ''' of SelectedRow.
    ''' </summary>
    Private mContact As Contact
    Private mIsAddRow As Boolean
    Private mDeviceControl As AirDeviceControl
    ''' <summary>
    ''' Last view passed to SwitchView. Before any call it holds the default value None (0), which
    ''' ShowSelectDevice handles like NoDevice by reading the device's load status, row count and
    ''' selection again.
    ''' </summary>
    Private mViewStyleNow As ViewStyle
    Private mDeviceSelectButton As frmDeviceSelectButton
    Private mAppUpdate As frmMsgCenterDeviceUpdate
    Private mPhoneDataAuth As frmPhoneDataAuth
    Private mRemotePhoneDataAuth As frmPhoneDataAuth
    Private mConnectFailed As frmConnectFailedGuide
    Private mDeviceLoadingState As Dictionary(Of String, Boolean)
    Private mTitle As AirModelTitle
    Private mPushTitle As frmPushReconnectTitle
    ''' <summary>
    ''' Set to 33 in InitControls and used as the absolute height of title row 0, which holds the
    ''' push title. The model title sits in row 1.
    ''' </summary>
    Private mTitleHeight As Integer
    Private mNotSupportedDevice As ucNotSupportDevice
    Private mNoDevice As ucNoBindingDevice
    ''' <summary>
    ''' Keyed by device ID, with at most one frmAndroidFile per device. SeletedDevice adds entries
    ''' on first selection and never removes them, so returning to a device shows the same form
    ''' instance. RefreshFileNoPhone only reads this map.
    ''' </summary>
    Private mdicFileManagermentForms As Dictionary(Of String, frmAndroidFile)
    Private mDicDeviceTbSearchText As Dictionary(Of String, String)
    ''' <summary>
    ''' Press position in the splitter's own coordinates, captured on left-button down.
    ''' Spliter_MouseMove subtracts its X from the current client X.
    ''' </summary>
    Private mMousePoint As Point
    ''' <summary>
    ''' True only between a left-button press and the next mouse-up on the splitter.
    ''' Spliter_MouseMove does nothing while it is False.
    ''' </summary>
    Private mMouseDown As Boolean
    Private mMinWidth As Integer
    Private mMaxWidth As Integer
    Private mDeviceWidth As Integer
    Private mdicIsLoadingSummary As Dictionary(Of String, Boolean)

    ''' <summary>
    ''' SwitchView has cases for NoDevice, Loading, LoadingFailure, NoRow, NoSelectedRow,
    ''' SelectedRow, NoPermission and NotSupportedDevice. The values None, SelectedDevice,
    ''' DeviceUpdate and NoRemotePermission change no panel when passed to it.
    ''' </summary>
    Private Enum ViewStyle
        None = 0
        NoDevice = 1
        SelectedDevice = 2
        Loading = 3
        LoadingFailure = 4
        NoRow = 5
        NoSelectedRow = 6
        SelectedRow = 7
        DeviceUpdate = 8
        NotSupportedDevice = 9
        NoPermission = 10
        NoRemotePermission = 11
    End Enum

    Public Sub New(ByVal application As IApplication, ByVal iPhone As AndroidDevice)
        MyBase.New(application)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Public Sub New(ByVal application As IApplication)
        MyBase.New(application)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    ''' <summary>
    ''' Runs after the base form's InitControls, so Application and the designer controls already
    ''' exist. Every dictionary this page later reads is created here, so none of the handlers that
    ''' use them may run before this method.
    ''' </summary>
    Protected Overrides Sub InitControls()
        MyBase.InitControls()

        ' The device control is tied to the FileAndPhoto work type, which is the same type
        ' ShowSelectDevice checks with GetDeviceStatus. It is sized to the scroll panel's current
        ' width.
        mDeviceControl = New AirDeviceControl(Application.ActiveLicense, DeviceWorkType.FileAndPhoto)
        mDeviceControl.Top = 0
        mDeviceControl.Left = 0
        mDeviceControl.Width = pnlScrollPanel.Width
        ' The main window lists the phones itself: the page's own device column takes no room.
        tlpMain.ColumnStyles(0).Width = 0
        ' Adds the control to the application-wide device control list, which InitDeviceCount
        ' later works on through InitDevicesPictureManagementCount.
        Application.DeviceControlList.Add(mDeviceControl)
        mDeviceLoadingState = New Dictionary(Of String, Boolean)
        mTitle = New AirModelTitle
        mTitle.Dock = DockStyle.Fill
        mTitleHeight = 33
        ' Replaces row 0's style with an absolute 33-pixel row so the push title added below keeps
        ' a fixed height whatever the form size.
        tlpTitle.RowStyles(0) = New RowStyle(SizeType.Absolute, mTitleHeight)
        mTitle.LoadModel(AirModelKey.Nothing)

        tlpTitle.Controls.Add(mTitle, 0, 1)

        mPushTitle = New frmPushReconnectTitle

        mPushTitle.Dock = DockStyle.Fill
        ' Receives pnlTitle's height as it is at this point, before any resize.
        mPushTitle.LoadContent(AirProductInfo.Instance.Name_File, AirProductInfo.Instance.ID_File, pnlTitle.Height)

        tlpTitle.Controls.Add(mPushTitle, 0, 0)

        ' Each overlay is added to pnlMain and brought to the top of the z-order, then hidden.
        ' Showing it later therefore covers its siblings without reordering.
        mNotSupportedDevice = New ucNotSupportDevice
        pnlMain.Controls.Add(mNotSupportedDevice)
        mNotSupportedDevice.BringToFront()
        mNotSupportedDevice.Hide()

        mNoDevice = New ucNoBindingDevice(Application)
        pnlMain.Controls.Add(mNoDevice)
        mNoDevice.BringToFront()
        mNoDevice.Hide()

        InitializeContact()

        mdicFileManagermentForms = New Dictionary(Of String, frmAndroidFile)

        mDicDeviceTbSearchText = New Dictionary(Of String, String)

        picLoading.DisplayImage = My.Resources.loading
        ' Starts hidden. Most SwitchView cases reassign its visibility through CheckIsMoreDevice.
        pnlPushTitle.Hide()

        mdicIsLoadingSummary = New Dictionary(Of String, Boolean)
    End Sub
    Private Sub InitFont()
        txtSearchContacts.Font = New Font("微软雅黑", 12)
    End Sub


    ''' <summary>
    ''' Opens the device control's devices, then clears Application.Style.AutoDeviceSelected.
    ''' </summary>
    Private Sub InitDevices()
        OnFilterChange(Application, Nothing)
        mDeviceControl.OpenDevices()
        ShowNoPermission(Nothing)
        Application.Style.AutoDeviceSelected = False
    End Sub

    Private Sub InitDeviceCount()
        ' Counts are initialised for the file product's model name from AirProductInfo, the same
        ' product whose name and ID InitControls passes to the push title.
        Application.DeviceControlList.InitDevicesPictureManagementCount(AirProductInfo.Instance.ModelName_File)
    End Sub

    Private Sub InitDeviceSelectButton()

    End Sub

    ''' <summary>
    ''' Runs after the base SetInterface. Font, device opening and device counts are set up in that
    ''' order, once InitControls has created mDeviceControl.
    ''' </summary>
    Protected Overrides Sub SetInterface()
        MyBase.SetInterface()
        InitFont()
        InitDevices()
        InitDeviceCount()
    End Sub

    Private Sub InitWebBrowser()

    End Sub

    Private Sub wbsContact_Resize(sender As Object, e As EventArgs)

    End Sub

    Private Function GetContactJson(ByVal cont As Contact)
        Return Nothing

    End Function

    Private Function GetPicPath(ByVal cont As Contact) As String
        Return Nothing
    End Function

    Private Function GetGroups(ByVal cont As Contact)
        Return Nothing
    End Function

    Private Function GetArrItemValue(ByVal lstItems As List(Of ContactItem))

        Return Nothing
    End Function

    Private Function GetArrItemValue(ByVal lstItems As List(Of AddressItem))

        Return Nothing
    End Function

    Private Sub wbChat_NewMessage(ByVal sender As tbWebBrowser, ByVal strMessage As String)

    End Sub

    Private Function GetPhone(ByVal strMessage) As String
        Return Nothing
    End Function

    Private Sub LoadWebBrowserInfo(ByVal wbs As tbWebBrowserEx)

    End Sub

    Private Sub RefreshWebBrowserInfo(ByVal wbs As tbWebBrowserEx)

    End Sub

    Private Sub ShowContact(ByVal con As Contact)

    End Sub

    Private Function InitGridView(ByVal dev As AirDevice) As tbDataGridViewEx
        Return Nothing

    End Function


    Private Sub dgv_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)


    End Sub

    Public Sub mDgvContact_SelectionChanged(sender As Object, e As EventArgs)

    End Sub

    Private Function GetDeviceGridView(ByVal dev As AirDevice) As tbDataGridViewEx

    End Function

    Private Sub ShowRowSelected(ByVal dgv As tbDataGridViewEx)

    End Sub

    Private Sub AddContact(ByVal dev As AirDevice, ByVal dgv As tbDataGridViewEx, ByVal item As Contact, ByVal inInsertIndex As Integer)
    End Sub


    Private Sub AddGroup(ByVal dgv As tbDataGridViewEx, ByVal groupText As String, ByVal inInsertIndex As Integer)
    End Sub

    Private Sub RefreshContact(ByVal dev As AirDevice)

    End Sub

    Private Function GetSelectedContact(ByVal dgv As tbDataGridViewEx, ByRef hasSelectedRow As Boolean) As Contact

    End Function

    ''' <summary>
    ''' Uses blnRefresh True, so LoadingFailure and NoRow keep the grid's columns and rows as they
    ''' are.
    ''' </summary>
    Private Sub SwitchView(ByVal view As ViewStyle)
        SwitchView(view, True)
    End Sub

    ''' <summary>
    ''' Each case sets the visibility of every panel so nothing from the previous view stays on
    ''' screen. SelectedRow also hides the push title and shows the store panel.
    ''' </summary>
    Private Sub SwitchView(ByVal view As ViewStyle, ByVal blnRefresh As Boolean)
        ' Each case writes every status panel's Visible, so the order of calls before this one
        ' does not matter. pnlTitle and pnlResize are switched together through ShowTitle and
        ' HideTitle.
        Select Case view
            Case ViewStyle.NoDevice
                pnlPushTitle.Visible = CheckIsMoreDevice()
                HideTitle()
                panelStore.Visible = False
                UcGuidanceBindingDevice1.Visible = True
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                UcGuidanceBindingDevice1.BringToFront()
                UcGuidanceBindingDevice1.LoadDeviceProductInfo()
                picLoading.Visible = False

            Case ViewStyle.Loading
                pnlPushTitle.Visible = CheckIsMoreDevice()
                HideTitle()
                panelStore.Visible = False
                UcGuidanceBindingDevice1.Visible = False
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                picLoading.Visible = True
                picLoading.BringToFront()

            Case ViewStyle.LoadingFailure
                HideTitle()
                pnlLoadingFail.Visible = True
                pnlNoContacts.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                UcGuidanceBindingDevice1.Visible = False
                picLoading.Visible = False
                panelStore.Visible = False
                pnlPushTitle.Visible = CheckIsMoreDevice()
                ' With blnRefresh False, every contact grid column is collapsed to width 0,
                ' UpdateColumn runs, and all rows are removed, so the grid keeps no rows from an
                ' earlier load.
                If (Not blnRefresh) Then
                    For Each dgvc As DataGridViewColumn In tbDataGridContacts.Columns
                        dgvc.Width = 0
                    Next dgvc
                    UpdateColumn()
                    tbDataGridContacts.Rows.Clear()
                End If

            Case ViewStyle.NoRow
                pnlPushTitle.Visible = CheckIsMoreDevice()
                HideTitle()
                pnlPushTitle.Visible = CheckIsMoreDevice()
                UcGuidanceBindingDevice1.Visible = False
                panelStore.Visible = False
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = True
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                picLoading.Visible = False
                If (Not blnRefresh) Then
                    For Each dgvc As DataGridViewColumn In tbDataGridContacts.Columns
                        dgvc.Width = 0
                    Next dgvc
                    UpdateColumn()
                    tbDataGridContacts.Rows.Clear()
                End If

            ' Leaves pnlPushTitle untouched, so the push title stays as the previous view left it.
            ' pnlFileEmpty is shown together with panelStore.
            Case ViewStyle.NoSelectedRow
                ShowTitle()
                UcGuidanceBindingDevice1.Visible = False
                panelStore.Visible = True
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = True
                picLoading.Visible = False

            Case ViewStyle.SelectedRow
                HidePushTitle()
                ShowTitle()
                UcGuidanceBindingDevice1.Visible = False
                panelStore.Visible = True
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                picLoading.Visible = False


            Case ViewStyle.NoPermission
                pnlPushTitle.Visible = CheckIsMoreDevice()
                HideTitle()
                UcGuidanceBindingDevice1.Visible = False
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                panelStore.Visible = False
                pnlNoPermission.Visible = True
                pnlDeviceUpdate.Visible = False
                pnlFileEmpty.Visible = False
                picLoading.Visible = False

            ' Shows pnlDeviceUpdate as the panel for an unsupported device. The
            ' mNotSupportedDevice overlay created in InitControls is not touched here.
            Case ViewStyle.NotSupportedDevice
                pnlPushTitle.Visible = CheckIsMoreDevice()
                HideTitle()
                UcGuidanceBindingDevice1.Visible = False
                pnlLoadingFail.Visible = False
                pnlNoContacts.Visible = False
                panelStore.Visible = False
                pnlNoPermission.Visible = False
                pnlDeviceUpdate.Visible = True
                pnlFileEmpty.Visible = False
                picLoading.Visible = False
        End Select
        ' Recorded even when no case matched. After SwitchView(ViewStyle.DeviceUpdate) the panels
        ' are unchanged, yet ShowSelectDevice later finds DeviceUpdate as the current view.
        mViewStyleNow = view
    End Sub

    ''' <summary>
    ''' pnlTitle and pnlResize are always shown or hidden together. Each Visible is assigned only
    ''' when its value would change.
    ''' </summary>
    Private Sub ShowTitle()
        If pnlTitle.Visible = False Then
            pnlTitle.Visible = True
        End If

        If pnlResize.Visible = False Then
            pnlResize.Visible = True
        End If

    End Sub

    Private Sub HideTitle()
        If pnlTitle.Visible Then
            pnlTitle.Visible = False
        End If
        If pnlResize.Visible Then
            pnlResize.Visible = False
        End If

    End Sub

    Private Sub ShowPushTitle()
        If pnlPushTitle.Visible = False Then
            pnlPushTitle.Show()
        End If
    End Sub

    Private Sub HidePushTitle()
        If pnlPushTitle.Visible Then
            pnlPushTitle.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Returns True unconditionally, so every `pnlPushTitle.Visible = CheckIsMoreDevice()` in
    ''' SwitchView and ShowSelectDevice shows the push title panel.
    ''' </summary>
    Private Function CheckIsMoreDevice() As Boolean
        Return True
    End Function

    Private Sub mDeviceSelectButton_OnDeviceSelectionChange(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub OnDeviceSelectionChange(sender As Object, e As AirEventArgs)
        SeletedDevice(e.Device)
    End Sub

    ''' <summary>
    ''' ShowSelectDevice runs first, even for Nothing, so a cleared selection still switches to
    ''' NoDevice before the early return. For example, selecting A creates and caches A's form and
    ''' selecting B does the same for B. Selecting A again reuses the cached A form and brings it
    ''' above B's, which stays in panelStore underneath.
    ''' </summary>
    Private Sub SeletedDevice(ByVal dev As quameVik.Android.AirDevice)
        ShowSelectDevice(dev)
        If dev Is Nothing Then Return
        Dim filemanagerForm As frmAndroidFile = Nothing
        ' A new form is made when the ID has no entry or the stored value is Nothing. It is stored
        ' before it is added to panelStore.
        If Not mdicFileManagermentForms.TryGetValue(dev.ID, filemanagerForm) OrElse filemanagerForm Is Nothing Then
            ' TopLevel must be False for a Form to be placed in another control's Controls
            ' collection. Docking Fill makes it cover panelStore.
            filemanagerForm = New frmAndroidFile(Application, dev) With {.TopLevel = False, .Dock = DockStyle.Fill}
            mdicFileManagermentForms(dev.ID) = filemanagerForm
            panelStore.Controls.Add(filemanagerForm)
        End If
        filemanagerForm.Show()
        filemanagerForm.BringToFront()
    End Sub

    ''' <summary>
    ''' Refreshes only a form that SeletedDevice already created. A Nothing device or an unknown ID
    ''' does nothing, and no form is created here.
    ''' </summary>
    Private Sub RefreshFileNoPhone(ByVal dev As AirDevice)

        If dev IsNot Nothing Then
            Dim filemanagerForm As frmAndroidFile = Nothing
            If mdicFileManagermentForms.TryGetValue(dev.ID, filemanagerForm) AndAlso filemanagerForm IsNot Nothing Then
                filemanagerForm.RefreshControls()
            End If
        End If
    End Sub

#Region "联系人最外面的位置控制策略"

    ''' <summary>
    ''' 这个传过来的dev参数即可能是权限改变 或者选择的设备改变 或者设备为空 或者没有设备
    ''' </summary>
    ''' <param name="dev"></param>
    ''' <remarks></remarks>
    Private Sub ShowSelectDevice(ByVal dev As AirDevice)
        If dev Is Nothing Then
            SwitchView(ViewStyle.NoDevice)
        ElseIf DeviceHasNotSupported(dev) Then
            SwitchView(ViewStyle.NotSupportedDevice)
        ElseIf DeviceHasNoPermissionOfContact(dev) Then
            SwitchView(ViewStyle.NoPermission)
        ElseIf (Not Application.LicenseExpired) AndAlso dev.GetDeviceStatus(DeviceWorkType.FileAndPhoto) = DeviceStatus.LoadComplate Then
            ' Only NoDevice, SelectedDevice, None, NoPermission and NotSupportedDevice lead to the
            ' device state being read again. Every other recorded view is simply re-applied. A
            ' recorded view with no case here (DeviceUpdate, NoRemotePermission) leaves the
            ' screen and mViewStyleNow as they are.
            Select Case mViewStyleNow
                Case ViewStyle.Loading
                    SwitchView(ViewStyle.Loading)
                Case ViewStyle.LoadingFailure
                    SwitchView(ViewStyle.LoadingFailure)
                Case ViewStyle.NoDevice, ViewStyle.SelectedDevice, ViewStyle.None, ViewStyle.NoPermission, ViewStyle.NotSupportedDevice
                    If dev.GetLoadContactStatus() = DeviceStatus.LoadFail Then
                        SwitchView(ViewStyle.LoadingFailure)
                    ElseIf dev.GetRowCount() = 0 Then
                        SwitchView(ViewStyle.NoRow)
                    ElseIf dev.GetSelectedRowIndex() < 0 Then
                        SwitchView(ViewStyle.NoSelectedRow)
                    Else
                        ' mContact is assigned before the Nothing check, so a device with a
                        ' selected index but no row data also leaves mContact as Nothing.
                        mContact = dev.GetSelectedRowData()
                        If mContact Is Nothing Then
                            SwitchView(ViewStyle.NoSelectedRow)
                        Else
                            SwitchView(ViewStyle.SelectedRow)
                            If Application.DeviceAuth.RightedMode = DeviceAuth.Mode.All Then
                                ShowSelectContact(dev)
                            Else
                                LoadContactList(dev)
                            End If
                        End If
                    End If
                Case ViewStyle.SelectedRow
                    SwitchView(ViewStyle.SelectedRow)
                Case ViewStyle.NoSelectedRow
                    SwitchView(ViewStyle.NoSelectedRow)
                Case ViewStyle.NoRow
                    SwitchView(ViewStyle.NoRow)
            End Select

        Else
            ' Reached when the license has expired or the device's FileAndPhoto status is not
            ' LoadComplate. It hides every status panel and the title directly instead of calling
            ' SwitchView, so mViewStyleNow keeps the previous view. That previous view then drives
            ' the Select Case when the device is next found loaded.
            pnlPushTitle.Visible = CheckIsMoreDevice()
            HideTitle()
            UcGuidanceBindingDevice1.Visible = False
            panelStore.Visible = False
            pnlLoadingFail.Visible = False
            pnlNoContacts.Visible = False
            pnlNoPermission.Visible = False
            pnlDeviceUpdate.Visible = False
            pnlFileEmpty.Visible = False
            picLoading.Visible = False
        End If
    End Sub
#End Region

    Private Sub ShowDataGridView(ByVal dev As AirDevice)

    End Sub

    Private Sub OnDeviceChanged(ByVal sender As Object, ByVal e As AirEventArgs)


    End Sub

    Private Sub OnCallBack(sender As Object, e As AirEventArgs)


    End Sub

    Private Sub mDeviceControl_OnSelectDevice(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnRetry_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub LoadContact(ByVal dev As AirDevice, ByVal blnRefresh As Boolean)

    End Sub

    Private Sub mDeviceControl_OnLoadComplete(ByVal sender As Object, ByVal e As AirEventArgs)


    End Sub

    Private Sub ShowNoPermission(ByVal e As AirEventArgs)


    End Sub

    Private Sub LoadContactFail(ByVal dev As AirDevice)

    End Sub

    Private Sub RefreshContactRow(ByVal dev As AirDevice)
    End Sub

    Private Sub LoadContactList(ByVal dev As AirDevice)
    End Sub

    Private Sub InirContactControl()

    End Sub

    Private Sub ContactContact_AddControlEvent(ByVal dev As AirDevice, ByVal con As Contact, ByVal inIndex As Integer)
    End Sub

    Private Sub ContactControl_AddGroupEvent(ByVal dev As AirDevice, ByVal strFirstChar As String, ByVal inIndex As Integer)

    End Sub

    Private Sub btnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Public Sub mDeviceControl_OnPhotoLoaded(ByVal sender As Object, ByVal e As AirEventArgs)
    End Sub

    Private Sub SetPic(ByVal dev As AirDevice, ByVal conMsg As Contact)
    End Sub

    Private Sub Controls_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TbSearchContact_TextChangedByTimer(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub FilterContact(ByVal dev As AirDevice, ByVal strSearch As String)

    End Sub

    Private Function CheckInclude(ByVal item As Contact, ByVal strSearch As String) As Boolean
        Return True
    End Function

    Private Sub OnFilterChange(sender As Object, e As AirEventArgs)


    End Sub

    Private Sub OnSettingsChanged(sender As Object, e As SettingsChangedEventArgs)


    End Sub

    ''' <summary>
    ''' 页面上分割区域的边界控件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Spliter_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mMouseDown = True
            mMousePoint = New Point(e.X, e.Y)
        End If
    End Sub

    ''' <summary>
    ''' The cursor's screen position is converted to this form's client coordinates, and the press X
    ''' is subtracted before ChangeWithNew receives the result. For example, a press at x=3 inside
    ''' the splitter with the cursor now at client x=250 gives nValue 247.
    ''' </summary>
    Private Sub Spliter_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If (mMouseDown) Then
            Dim pntSel As New Point

            GetClientPoint(pntSel, Control.MousePosition)
            Dim nValue As Integer = pntSel.X - mMousePoint.X
            ChangeWithNew(nValue)
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag for any button, so a later move without a new left press does not resize.
    ''' </summary>
    Private Sub Spliter_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        mMouseDown = False
    End Sub

    ''' <summary>
    ''' The vertical split cursor is shown only while the pointer is over the splitter and is reset
    ''' on leave.
    ''' </summary>
    Private Sub pnlSplit_MouseEnter(sender As Object, e As EventArgs)
        Cursor = Cursors.VSplit
    End Sub

    Private Sub pnlSplit_MouseLeave(sender As Object, e As EventArgs)
        Cursor = Cursors.Default
    End Sub

#Region "刷新设备摘要"
    ''' <summary>
    ''' 发现有设备总连接总数发生变化的时候，更新界面摘要数据
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnRefreshSummary(sender As Object, e As quameVik.Android.AirEventArgs)
        ' Only events that carry a device and whose ModelName matches AirPilot.Name_File are
        ' handled.
        If e.Device IsNot Nothing AndAlso (AirPilot.Name_File = e.ModelName) Then
            Dim strDevID As String = e.Device.ID
            Application.DeviceLicenseList.RefreshDeviceSummary(AirPilot.Name_File, strDevID)
            ShowMe(sender, e)
        End If
    End Sub

    Private Sub ShowMe(sender As Object, e As quameVik.Android.AirEventArgs)

    End Sub

    ''' <summary>
    ''' Summary change notifications carry no device, so the whole view is refreshed through
    ''' RefreshView.
    ''' </summary>
    Private Sub OnDeviceSummaryChanged(sender As Object, e As EventArgs)
        RefreshView()
    End Sub

    Private Sub RefreshView()

    End Sub
#End Region

    Public Sub StartGetSummary(ByVal dev As AirDevice)

    End Sub
End Class
