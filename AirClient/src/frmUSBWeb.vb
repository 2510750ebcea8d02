' Hosts a browser page in a form and keeps that page in step with the Android devices reported by
' UsbDeviceDetector. InitControls builds the browser control and wires its load and message
' events. Once the form is shown, it subscribes to the detector's change, state and driver events,
' and it unsubscribes when the form closes. A "connectDevice" message from the page records a
' device ID in mConnectedDevice, which decides which devices get state changes. Updates reach the
' page as calls to the page's changeState, addDevice, removeDevice and onSuccess scripts.
' mStatDevices remembers the last state sent for each device, and mHasFailed switches between the
' loading, failure and page views.
Imports System.Threading
Imports quameVik.Android
Imports quameVik.CoreFoundation
Imports quameVik_CefSharp
Imports quameVik_CefSharp.WinForms
Imports quameVik.Components
Public Class frmUSBWeb
    Inherits quameVik.Components.tbBaseGuiForm

#Region "定义变量"
    Private mApplication As IApplication    '当前应用程序
    Private mLanguage As LanguageInterface
    ''' <summary>
    ''' While true, wbNavigate_LoadingStateChanged and wbNavigate_DocumentCompleted leave the
    ''' failure view up instead of revealing the page.
    ''' </summary>
    Private mHasFailed As Boolean
    ''' <summary>
    ''' When true, wbNavigate_Error ignores load errors and wbNavigate_DocumentCompleted does not
    ''' show the failure view.
    ''' </summary>
    Private mHasSuccess As Boolean
    Private mUrl As String
    ''' <summary>
    ''' Shared across all instances of the form; InitControls resets it to zero, and
    ''' UpdateDeviceView sets it to the current tick count each time it sends addDevice.
    ''' </summary>
    Public Shared StartTime As Int64
    ''' <summary>
    ''' Reset to False together with StartTime, both in InitControls and in UpdateDeviceView's
    ''' addDevice branch.
    ''' </summary>
    Public Shared HasPostStat As Boolean
    ''' <summary>
    ''' Last USBWebState sent to the page per device ID. TryFristDeviceWebsocketAirMirror replays
    ''' these states, an unplugged device's entry is removed, and the map is cleared when the form
    ''' closes.
    ''' </summary>
    Private mStatDevices As Dictionary(Of String, USBWebState)
    Private mConnectedCandidate As String
    Private mHasStartADBAirMirror As Boolean
    ''' <summary>
    ''' StartAirMirror starts a new thread only when this one is Nothing or has ended, so at most
    ''' one runs at a time.
    ''' </summary>
    Private thdStartAirMirror As System.Threading.Thread
    ''' <summary>
    ''' One install thread is shared by all devices; StartToInstallDriver starts it only when it is
    ''' not alive, and the form aborts it on close.
    ''' </summary>
    Private mthdInstallDriver As Thread

    ''' <summary>
    ''' The stored URL is read by InitControls when it creates the browser control.
    ''' </summary>
    Sub New(strUrl As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.mUrl = strUrl
    End Sub

    ''' <summary>
    ''' Counts install requests per device ID for StartToInstallDriver: it starts at 0 on the first
    ''' request and is raised on each later request while it is below 3.
    ''' </summary>
    Private _installingDeviceDriver As Dictionary(Of String, Integer)
#End Region

    ''' <summary>
    ''' Creates the device maps and the install counter, sets up the loading and failure visuals,
    ''' and builds the single browser control. Device events are subscribed later, in
    ''' frmFeedback_Shown.
    ''' </summary>
    Protected Overrides Sub InitControls()
        Me.mApplication = FrmMain.GetInstance()    '获取当前应用程序
        Me.mLanguage = AirLanguageResources.GetInstance()
        ' The stat fields are shared, so opening the form resets them for every instance.
        StartTime = 0
        HasPostStat = False

        Me.mStatDevices = New Dictionary(Of String, USBWebState)
        Me.mConnectedDevice = New Dictionary(Of String, String)
        Me.btnBack.ImageDisabled = My.Resources.web_left_d
        Me.btnRefresh.ImageDisabled = My.Resources.web_reload_d

        Me.picIcon.Image = My.Resources.web_loading
        Me.picIcon.SizeMode = PictureBoxSizeMode.CenterImage
        Me.picIcon.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.picIcon.Padding = New Padding(100, 100, 100, 50)
        Me.lblInfo.Visible = False
        Me.picIcon.Visible = False
        Me.btnBack.Enabled = False
        Me.btnForward.Enabled = False
        Me.btnRefresh.Enabled = True
        AddHandler Me.SizeChanged, AddressOf frmHomepage_SizeChanged
        AddHandler Me.lblInfo.LinkClicked, AddressOf Me.lblInfo_LinkClicked
        ' Subscription to the detector's events happens in this Shown handler, not in
        ' InitControls.
        AddHandler Me.Shown, AddressOf frmFeedback_Shown
        _installingDeviceDriver = New Dictionary(Of String, Integer)
        Me.BackColor = Color.FromArgb(50, 50, 50)
        '添加Web控件
        Dim wb As New quameVik_CefSharp.WinForms.BrowserTabUserControl(mUrl)
        wb.IsMultiTabs = False
        wb.Name = "WbFeedback"
        ' wbFeedback is the browser that the rest of the class reloads, navigates and drives with
        ' ExecuteJavaScriptAsync.
        Me.wbFeedback = wb

        ' The load-error, page-message, navigation and loading-state handlers are attached before
        ' the control is placed on the form.
        Me.InitWebBrowser(wb)
        Me.Controls.Add(wb)
        ' A WinForms control has only one parent, so adding it to pnlContainer moves it out of the
        ' form's own collection. It ends up filling the panel.
        Me.pnlContainer.Controls.Add(wb)
        wb.BringToFront()
        wb.Dock = DockStyle.Fill
    End Sub
#Region "加载Web内容"


    Private Sub InitWebBrowser(wb As quameVik_CefSharp.WinForms.BrowserTabUserControl)
        AddHandler wb.GetMainBrowser().LoadError, AddressOf Me.wbNavigate_Error
        AddHandler wb.GetMainBrowser().OnWebSocketMessage, AddressOf Me.WebBrowser_NewMessage
        AddHandler wb.GetMainBrowser().Navigating, AddressOf Me.wbNavigate_Navigating
        AddHandler wb.GetMainBrowser().LoadingStateChanged, AddressOf Me.wbNavigate_LoadingStateChanged
    End Sub

#End Region

#Region "事件处理函数"
    Private Sub btnclose_Click(sender As Object, e As EventArgs)
        Me.Hide()
    End Sub

    Private Sub frmHomepage_SizeChanged(sender As Object, e As EventArgs)
        ' Recentres only when either dimension exceeds 969 by 535. For example, a resize to
        ' 1000x500 recentres the form, and 900x500 does not.
        If Me.Width > 969 OrElse Me.Height > 535 Then
            Me.CenterToParent()
        End If
    End Sub

    ''' <summary>
    ''' Hides the spinner. After a failure, the failure view is left as it is. Otherwise the failure
    ''' view is shown unless mHasSuccess is set.
    ''' </summary>
    Private Sub wbNavigate_DocumentCompleted(sender As Object, e As WebNavigatedEventArgs)
        Me.picIcon.Visible = False
        If mHasFailed Then
            Exit Sub
        End If
        If Not mHasSuccess Then
            Me.ShowFail()
        End If
    End Sub

    Private Sub wbNavigate_Navigating(sender As Object, e As WebNavigatingEventArgs)
    End Sub

    ''' <summary>A load that ends without an error shows the page again.</summary>
    Private Sub wbNavigate_LoadingStateChanged(sender As Object, e As LoadingStateChangedEventArgs)
        ' Returning while IsLoading keeps the spinner up for the whole load, and mHasFailed keeps
        ' the failure view over a page that errored.
        If e.IsLoading OrElse mHasFailed Then Return
        Me.picIcon.Visible = False
        Me.wbFeedback.Visible = True
    End Sub

    Private mConnectedDevice As Dictionary(Of String, String)


    ''' <summary>
    ''' Acts only on page messages containing "connectDevice". Any exception, such as one from a
    ''' message with no parsable command, is caught and dropped without being logged.
    ''' </summary>
    Private Sub WebBrowser_NewMessage(sender As Object, message As String)

        Try
            LoggingService.Info("usbweb,received message" & message)
            If message.Contains("connectDevice") Then
                ' The command is the JSON object in the message, from its first "{" to its last "}".
                Dim regex As New System.Text.RegularExpressions.Regex("{.*}")
                Dim match = regex.Match(message)

                Dim command As quameVik.Android.Command = Newtonsoft.Json.JsonConvert.DeserializeObject(Of quameVik.Android.Command)(match.Value)

                Dim deviceID As String = command.parameters("deviceID")

                LoggingService.Info("get the deviceID" & deviceID + command.command)
                ' Recording the ID here is what lets ChangeState, OnUsbStateChanged and
                ' OnDoDriverDownloadInstall act on this device later.
                Me.mConnectedDevice(deviceID) = command.command
                ' Asks the detector to move the device to USBDebugging. The callback receives a
                ' device object and, if that object's state is None, passes the ID and command
                ' name on through QRdeviceState.
                quameVik.Android.UsbDeviceDetector.GetInstance().SetStateWithDeviceID(deviceID, quameVik.Android.AndroidDeviceState.USBDebugging, (Sub(d)
                                                                                                                                                 If d.State = AndroidDeviceState.None Then
                                                                                                                                                     d.QRdeviceState(deviceID, command.command)
                                                                                                                                                 End If
                                                                                                                                             End Sub))
            End If


        Catch ex As Exception

        Finally

        End Try
    End Sub

    ''' <summary>
    ''' Called by OnUsbStateChanged for connecting devices. When the detector's
    ''' ResetStateWithDeviceID returns False, a driver install is requested for the device the
    ''' detector holds under that ID.
    ''' </summary>
    Public Sub ConnectDevice(strDeviceID As String, Optional blnHasAirDevice As Boolean = False, Optional device As quameVik.Android.AirDevice = Nothing)
        If Not quameVik.Android.UsbDeviceDetector.GetInstance().ResetStateWithDeviceID(strDeviceID, blnHasAirDevice, device) Then
            Me.StartToInstallDriver(quameVik.Android.UsbDeviceDetector.GetInstance().GetUsbDevice(strDeviceID))
        End If
    End Sub

    Public Sub ChangeState(strDeviceID As String, state As USBWebState)
        Try
            ' Only devices that the page asked to connect receive state changes; with none
            ' recorded, the method returns at once.
            If Me.mConnectedDevice Is Nothing OrElse Me.mConnectedDevice.Count = 0 Then
                '没有USB设备
                Exit Sub
            End If
            If Me.mConnectedDevice.ContainsKey(strDeviceID) Then
                ' For example, a device "ab12" with the state InstallDriverFailed produces the
                ' script changeState("ab12","InstallDriverFailed").
                Me.wbFeedback.GetMainBrowser().GetMainFrame().ExecuteJavaScriptAsync("changeState(" + ToJsString(strDeviceID) + "," + ToJsString(state.ToString()) + ")")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' JsonConvert.ToString wraps the text in double quotes and escapes quotes, backslashes and
    ''' control characters, so a"b becomes "a\"b". Nothing is turned into an empty quoted string
    ''' first, so the script argument stays valid.
    ''' </summary>
    Private Shared Function ToJsString(value As String) As String
        Return Newtonsoft.Json.JsonConvert.ToString(If(value, String.Empty))
    End Function
    '连接设备

    Private Sub ConnectDevice(dev As quameVik.Android.UsbDevice)
        Try
            Dim frmConfirm As New frmConfirmation()
            Select Case dev.State
                Case quameVik.Android.AndroidDeviceState.RegularConnection
                    dev.State = quameVik.Android.AndroidDeviceState.AirConnection
                Case quameVik.Android.AndroidDeviceState.AirConnection
                    dev.State = quameVik.Android.AndroidDeviceState.Unauthorized
                Case quameVik.Android.AndroidDeviceState.Unauthorized
                    If dev.IsUnauthorized Then
                        frmConfirm.Icon = Me.Icon
                        frmConfirm.Text = quameVik.CoreFoundation.ApplicationGui.GetLanauageResource("TITLE_ALERT")
                        frmConfirm.InitControls()
                        frmConfirm.ShowDialog(Me)

                        If frmConfirm.DialogResult = Windows.Forms.DialogResult.OK Then
                            dev.State = quameVik.Android.AndroidDeviceState.InstallDriver

                        End If
                    Else
                        ' The reload runs through the browser control's Invoke, so it executes on
                        ' that control's thread.
                        Me.wbFeedback.Invoke(Sub()
                                                 wbFeedback.Reload()
                                             End Sub)

                        Exit Sub
                    End If

                ' Matching InstallDriver here keeps it out of Case Else: the state is not changed
                ' and the worker thread is not resumed.
                Case quameVik.Android.AndroidDeviceState.InstallDriver
                Case Else
                    quameVik.Android.UsbDeviceDetector.GetInstance.ResumeUsbWorkThread()

            End Select

        Catch ex As Exception
            LoggingService.Error("install Driver usbWeb form " + ex.StackTrace())
            LoggingService.Error(ex.StackTrace)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the localized MSG_CONNECT_NEXT_DEVICE text in lblInfo, with $DeviceId$ replaced by the
    ''' device's product model.
    ''' </summary>
    Private Sub ConnectNextDevice(device As quameVik.Android.UsbDevice)
        Try
            '就不用frmUSBTips提示框
            Dim str As String = quameVik.CoreFoundation.AirLanguageResources.GetInstance.GetValue("MSG_CONNECT_NEXT_DEVICE")
            str = str.Replace("$DeviceId$", device.ProductModel)

            Me.lblInfo.Visible = True
            Me.lblInfo.Text = str

            Me.lblInfo.ImageAlign = ContentAlignment.MiddleLeft

            Me.lblInfo.TextAlign = ContentAlignment.MiddleCenter

            ' "/" gives a Double, which is rounded on assignment using banker's rounding. For
            ' example, a form 969 wide and a label 400 wide give 284.5, which is stored as 284.
            Me.lblInfo.Left = (Me.Width - lblInfo.Width) / 2
            Me.lblInfo.Top = (Me.Height - lblInfo.Height) / 2


        Catch ex As Exception

        End Try
    End Sub
    '返回正在连接设备
    Private Function GetTopDevice(device As quameVik.Android.UsbDevice) As quameVik.Android.UsbDevice
        For Each pair As KeyValuePair(Of String, quameVik.Android.UsbDevice) In quameVik.Android.UsbDeviceDetector.GetInstance.AdbDevices
            If pair.Value.DeviceID = device.DeviceID Then

                Continue For
            End If
            Select Case device.State
                Case quameVik.Android.AndroidDeviceState.AirConnection
                    If pair.Value.IsAirConnect Then
                        '获取正在连接的设备
                        Return pair.Value
                    Else
                        Continue For
                    End If
                Case quameVik.Android.AndroidDeviceState.Unauthorized, quameVik.Android.AndroidDeviceState.InstallDriver
                    If pair.Value.State = quameVik.Android.AndroidDeviceState.Unauthorized OrElse pair.Value.State = quameVik.Android.AndroidDeviceState.InstallDriver Then
                        Return pair.Value
                    Else
                        Continue For
                    End If
                Case Else

            End Select

        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Handles the detector's OnUsbChanged event. It exits while no window handle exists, because
    ''' Control.Invoke needs one.
    ''' </summary>
    Private Sub ReconnectedAdbDevices(sender As Object, e As UsbDeviceEventArgs)
        Try
            If Not Me.IsHandleCreated Then
                Exit Sub
            End If
            Me.Invoke(Sub()
                          '当重启adb时，
                          '防止处理状态中一个设备出现状态后
                          If Not UsbDeviceDetector.GetInstance().ContainsDevice(e.UsbDevice.DeviceID) Then
                              ' A phone adb no longer lists is unplugged.
                              Me.wbFeedback.GetMainBrowser().GetMainFrame().ExecuteJavaScriptAsync("removeDevice(" + ToJsString(e.UsbDevice.DeviceID) + ")")
                              ' Dropping the entry means the device starts again as None if it
                              ' reappears.
                              Me.mStatDevices.Remove(e.UsbDevice.DeviceID)
                              Exit Sub
                          End If
                          ' For a device the detector still lists, every listed device is re-sent
                          ' to the page.
                          TryFristDeviceWebsocketAirMirror()
                      End Sub)

        Catch ex As Exception
            LoggingService.Error("reconnected adb device " + ex.StackTrace)
            ApplicationGui.HIDeskTipWindowInstance("Error")
        End Try
    End Sub

    '自动登录
    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)
    End Sub

    Private Sub AutoLoginManageAccount(objObject As Object)

    End Sub

    Private Sub wbNavigate_Error(sender As Object, e As LoadErrorEventArgs)
        ' Refresh is re-enabled on every error, before the early exits below.
        Me.btnRefresh.Enabled = True
        If mHasSuccess Then
            Exit Sub
        End If
        If mHasFailed Then
            '可能由于cef刷新原因，出现两次
            Exit Sub

        End If

        ' The flag is set before the failure view is shown so repeated error events exit early.
        ' Only the refresh button and the failure link clear it.
        mHasFailed = True
        quameVik.CoreFoundation.LoggingService.[Error]("loginHome Load Error" + " message:" + e.ErrorCode.ToString() + " Des:" + e.ErrorText)
        Me.ShowFail()

    End Sub

    ''' <summary>
    ''' Only enables Refresh and switches to the loading view; btnRefresh_Click issues the reload
    ''' afterwards.
    ''' </summary>
    Private Sub GoToSNSWebPage()
        Try

            btnRefresh.Enabled = True
            Me.ShowLoading()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Loading and failure are the two overlay views; the page itself is revealed again only by
    ''' wbNavigate_LoadingStateChanged at the end of a load.
    ''' </summary>
    Private Sub ShowLoading()
        Me.picIcon.Visible = True
        Me.picIcon.Image = My.Resources.web_loading
        Me.wbFeedback.Visible = False
        Me.lblInfo.Visible = False
        Me.ApplyCustomResource()
    End Sub

    ''' <summary>
    ''' Unlike ShowLoading, this view leaves lblInfo visible, so clicking its link retries the load
    ''' through lblInfo_LinkClicked.
    ''' </summary>
    Private Sub ShowFail()
        Me.wbFeedback.Visible = False
        Me.picIcon.Visible = True
        Me.lblInfo.Visible = True
        Me.picIcon.Image = My.Resources.web_loadfailed
        Me.ApplyCustomResource()
    End Sub


    Private Sub lblInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' The flag must be cleared before reloading; otherwise wbNavigate_LoadingStateChanged
        ' would return early and the page would stay hidden after a good load.
        Me.mHasFailed = False
        Me.ShowLoading()
        Me.wbFeedback.Reload()
    End Sub

    Private Sub OnUserInfoRefresh()
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.wbFeedback.GoBack()
    End Sub

    Private Sub btnForward_Click(sender As Object, e As EventArgs) Handles btnForward.Click
        Me.wbFeedback.GoForward()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The flag is cleared before reloading so that a new load error shows the failure view
        ' again, and the loading view is shown before the load's end replaces it.
        Me.mHasFailed = False
        Me.GoToSNSWebPage()
        Me.wbFeedback.Reload()
    End Sub

    Private Sub frmFeedback_Shown(sender As Object, e As EventArgs)
        AddHandler UsbDeviceDetector.GetInstance().OnUsbChanged, AddressOf Me.ReconnectedAdbDevices
        ' State changes go through OnUsbChangedInvoke, so OnUsbStateChanged runs on the form's
        ' thread.
        AddHandler UsbDeviceDetector.GetInstance().OnUsbStateChanged, AddressOf Me.OnUsbChangedInvoke
        AddHandler UsbDeviceDetector.GetInstance().OnDoDriverDownloadInstall, AddressOf Me.OnDoDriverDownloadInstall
        ' Pushes the devices the detector already lists as soon as the form appears.
        Me.TryFristDeviceWebsocketAirMirror()
    End Sub

    ''' <summary>
    ''' After the guards (no recorded devices, a device the detector does not list, or an offline
    ''' device), every state leaves without changing anything; AirOK only adds an extra log line.
    ''' </summary>
    Public Sub OnUsbChanged(sender As Object, e As UsbDeviceEventArgs)
        '更改处理方式，ios7放弃顶多2设备，根本原因改为动态 连接顶部设备，
        If Me.mConnectedDevice Is Nothing OrElse Me.mConnectedDevice.Count = 0 Then
            '没有USB设备
            Exit Sub
        End If

        Dim blnContainsDevice As Boolean = quameVik.Android.UsbDeviceDetector.GetInstance().ContainsDevice(e.UsbDevice.DeviceID)
        If Not blnContainsDevice Then
            Exit Sub
        End If
        If e.UsbDevice.IsOffline Then
            Exit Sub
        End If

        LoggingService.LogInfo("在webUsb窗体中", e.UsbDevice.DeviceID.ToString + " state " + e.UsbDevice.State.ToString())
        Select Case e.UsbDevice.State
            Case quameVik.Android.AndroidDeviceState.Unauthorized, quameVik.Android.AndroidDeviceState.AirConnection, quameVik.Android.AndroidDeviceState.RegularConnection, quameVik.Android.AndroidDeviceState.InstallDriver
            Case quameVik.Android.AndroidDeviceState.AirOK
                LoggingService.LogInfo("usbWeb，", "开始连接当前顶部设备：" + e.UsbDevice.DeviceID.ToString)
            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Maps detector states to page states for recorded devices. AirConnection and
    ''' RegularConnection become Connecting, Unauthorized and InstallDriver become Unauthorized,
    ''' QRCodeConnection becomes Qrconnecting, AirOK becomes Success, and any other state becomes
    ''' None. With no recorded device at all, it returns at once, so the unrecorded-device branch
    ''' below runs only after the page has asked for some other device.
    ''' </summary>
    Public Sub OnUsbStateChanged(sender As Object, e As UsbDeviceEventArgs)
        '更改处理方式，ios7放弃顶多2设备，根本原因改为动态 连接顶部设备，
        Try
            If Me.mConnectedDevice Is Nothing OrElse Me.mConnectedDevice.Count = 0 Then

                '没有USB设备
                Exit Sub
            End If
            Dim blnContainsDevice As Boolean = quameVik.Android.UsbDeviceDetector.GetInstance.ContainsDevice(e.UsbDevice.DeviceID)
            Dim state As USBWebState = USBWebState.None
            '如果设备不是当前连接设备

            If Me.mConnectedDevice.ContainsKey(e.UsbDevice.DeviceID) Then
                If Not e.UsbDevice.IsOffline Then
                    Select Case e.UsbDevice.State
                        Case AndroidDeviceState.AirConnection, AndroidDeviceState.RegularConnection
                            '当前设备正在处理
                            state = USBWebState.Connecting
                            ' ConnectDevice may request a driver install. This path stores and
                            ' shows Connecting itself and then exits, skipping the shared store
                            ' below.
                            Me.ConnectDevice(e.UsbDevice.DeviceID)
                            Me.mStatDevices(e.UsbDevice.DeviceID) = state
                            Me.UpdateDeviceView(e.UsbDevice, state)
                            Exit Sub

                        Case AndroidDeviceState.Unauthorized, AndroidDeviceState.InstallDriver
                            '未授权
                            state = USBWebState.Unauthorized
                        Case AndroidDeviceState.QRCodeConnection
                            state = USBWebState.Qrconnecting
                        Case AndroidDeviceState.AirOK
                            state = USBWebState.Success
                        Case Else

                    End Select

                    '如果上一连接的设备不是当前设备
                    If Not Me.mStatDevices.ContainsKey(e.UsbDevice.DeviceID) Then
                        '新添加一列
                        Me.mStatDevices.Add(e.UsbDevice.DeviceID, state)

                    Else
                        Me.mStatDevices(e.UsbDevice.DeviceID) = state
                    End If
                    UpdateDeviceView(e.UsbDevice, state)

                Else
                    '替换右边设备列表，右上角黄色按钮
                    '取消当前连接设备
                    Me.wbFeedback.GetMainBrowser().GetMainFrame().ExecuteJavaScriptAsync("removeDevice(" + ToJsString(e.UsbDevice.DeviceID) + ")")
                End If


            Else '当前没有正在连接的设备或者状态为none

                ' A device the page has not asked for is always sent as None, and an existing map
                ' entry for it is not overwritten.
                If Not Me.mStatDevices.ContainsKey(e.UsbDevice.DeviceID) Then
                    '新添加一列
                    Me.mStatDevices.Add(e.UsbDevice.DeviceID, USBWebState.None)
                End If
                UpdateDeviceView(e.UsbDevice, USBWebState.None)

            End If
            Exit Sub

        Catch ex As Exception
            LoggingService.Error("updating usbWeb, form " + ex.StackTrace())

            ' Debug.Assert is compiled only into debug builds, where it shows an assertion dialog;
            ' release builds just log and return.
            Debug.Assert(False, "updating usbWeb, form " + ex.StackTrace())
            Exit Sub
        End Try


    End Sub

    '开启airmirror
    Private Sub StartAirMirror(e As UsbDeviceEventArgs)
        If thdStartAirMirror Is Nothing OrElse Not thdStartAirMirror.IsAlive Then
            thdStartAirMirror = New Thread(AddressOf StartAirMirrorViaADB)
            thdStartAirMirror.Start(e.UsbDevice.DeviceID)
        End If
    End Sub

    Public Sub OnUsbChangedInvoke(sender As Object, e As UsbDeviceEventArgs)
        ' Invoke blocks the raising thread until the handler finishes on the form's thread, so
        ' state changes are handled one at a time, in the order they were raised.
        Me.Invoke(Sub()
                      '防止处理状态中一个设备出现状态后
                      OnUsbStateChanged(sender, e)
                  End Sub)
    End Sub

    '更新设备在web中的状态
    Public Sub UpdateDeviceView(dev As quameVik.Android.UsbDevice, state As USBWebState)
        Try
            ' Only Success for a device that is air-connected and not itself an air device goes to
            ' onSuccess, along with the access token. Every other case, including Success for
            ' other devices, is sent as addDevice with the state's name.
            If state = USBWebState.Success AndAlso dev.IsAirConnect AndAlso Not dev.IsAirDevice Then
                '如果成功连接手机
                LoggingService.Info("send info to page with update Device View deviceID:" + dev.DeviceID)
                Me.wbFeedback.GetMainBrowser().GetMainFrame().ExecuteJavaScriptAsync("onSuccess(" + ToJsString(dev.DeviceID) + "," + ToJsString(AirClient.AuthenticationManager.GetAccessToken()) + ")")

            Else

                ' Ticks counts 100-nanosecond intervals since the start of the calendar.
                frmUSBWeb.StartTime = Date.Now.Ticks
                frmUSBWeb.HasPostStat = False

                ' This branch runs the script through the browser's Invoke, while the onSuccess
                ' branch calls the frame directly.
                Me.wbFeedback.Invoke(Sub()
                                         Me.wbFeedback.GetMainBrowser().GetMainFrame().ExecuteJavaScriptAsync("addDevice(" + ToJsString(dev.DeviceID) + "," + ToJsString(dev.ProductModel) + "," + ToJsString(state.ToString()) + ")")
                                     End Sub)
            End If
        Catch ex As Exception
            LoggingService.Error("updating usbWeb,state " & dev.State.ToString + " form " + ex.StackTrace())

        Finally

        End Try
    End Sub

    '启动后尝试usbweb开启
    Private Sub TryFristDeviceWebsocketAirMirror()
        Dim objpair As KeyValuePair(Of String, quameVik.Android.UsbDevice)
        If quameVik.Android.UsbDeviceDetector.GetInstance.AdbDevices Is Nothing OrElse quameVik.Android.UsbDeviceDetector.GetInstance.AdbDevices.Count = 0 Then
            Exit Sub
        Else
            ' Nothing entries are skipped, yet IsTimingEnabled is still turned on whenever the
            ' detector's list is not empty.
            For Each objpair In quameVik.Android.UsbDeviceDetector.GetInstance.AdbDevices
                If objpair.Value Is Nothing Then
                    Continue For
                End If
                ' A phone keeps the state the page was last told (a phone plugged in beside it is no reason to drop it).
                UpdateDeviceView(objpair.Value, If(Me.mStatDevices.ContainsKey(objpair.Key), Me.mStatDevices(objpair.Key), USBWebState.None))
            Next
            UsbDeviceDetector.GetInstance.IsTimingEnabled = True
        End If

    End Sub


    ''' <summary>
    ''' Runs on thdStartAirMirror and receives the device ID that StartAirMirror passed to Start.
    ''' </summary>
    Private Sub StartAirMirrorViaADB(objDeviceID As Object)
        thdStartAirMirror.Join(3000)
        Thread.Sleep(2000)

    End Sub


    ''' <summary>
    ''' Traced for one device: the first request records 0, and the next three raise the count to 1,
    ''' 2 and 3. Each of these four requests may start an install; from then on, a request only
    ''' logs. If the install thread is still running, a request waits up to 100 ms and starts
    ''' nothing, but the count has already been raised.
    ''' </summary>
    Private Sub StartToInstallDriver(usbDev As quameVik.Android.UsbDevice)
        If Me._installingDeviceDriver.ContainsKey(usbDev.DeviceID) AndAlso Me._installingDeviceDriver.Item(usbDev.DeviceID) < 3 Then
            Me._installingDeviceDriver.Item(usbDev.DeviceID) += 1
            If Me.mthdInstallDriver Is Nothing OrElse Not Me.mthdInstallDriver.IsAlive Then
                Me.mthdInstallDriver = New Thread(AddressOf InstallDriver)
                Me.mthdInstallDriver.Start(usbDev)
            Else
                Me.mthdInstallDriver.Join(100)
            End If

        Else
            If Not Me._installingDeviceDriver.ContainsKey(usbDev.DeviceID) Then
                Me._installingDeviceDriver.Add(usbDev.DeviceID, 0)

                If Me.mthdInstallDriver Is Nothing OrElse Not Me.mthdInstallDriver.IsAlive Then
                    Me.mthdInstallDriver = New Thread(AddressOf InstallDriver)
                    Me.mthdInstallDriver.Start(usbDev)
                Else
                    Me.mthdInstallDriver.Join(100)
                End If

            Else
                LoggingService.Info("开始安装：" + usbDev.DeviceID + " 比例：" + Me._installingDeviceDriver.Item(usbDev.DeviceID).ToString())

            End If

        End If
    End Sub

    Private Sub InstallDriver(objDev As Object)
        ' No driver installer runs on this system: the page is told the install failed.
        Me.Invoke(Sub() Me.ChangeState(CType(objDev, quameVik.Android.UsbDevice).DeviceID, USBWebState.InstallDriverFailed))
        Exit Sub

    End Sub


    Private Sub OnDoDriverDownloadInstall(sender As Object, e As quameVik.Android.UsbDriverEventArgs)
        ' Adapts the event signature to the public overload.
        Me.OnDoDriverDownloadInstall(e)

    End Sub

    Public Sub OnDoDriverDownloadInstall(e As quameVik.Android.UsbDriverEventArgs)

        Me.Invoke(New Action(Sub()

                                 ' Only recorded devices are updated, and only StartInstall
                                 ' changes the page; FinishInstall and other actions do nothing.
                                 If Not Me.mConnectedDevice Is Nothing AndAlso Me.mConnectedDevice.ContainsKey(e.UsbDeviceId) Then

                                     Select Case e.DriverOperationAction
                                         Case quameVik.Android.UsbDriverOperationType.StartInstall
                                             Me.ChangeState(e.UsbDeviceId, USBWebState.InstallingDriver)

                                         Case quameVik.Android.UsbDriverOperationType.FinishInstall

                                         Case Else

                                     End Select
                                 End If
                             End Sub))
    End Sub

    ''' <summary>
    ''' Removes the same delegates that frmFeedback_Shown added, so the detector stops calling into
    ''' a closed form. Any error during this cleanup is caught and ignored.
    ''' </summary>
    Private Sub frmBusinessUSBWeb_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Try
            RemoveHandler UsbDeviceDetector.GetInstance().OnUsbChanged, AddressOf Me.ReconnectedAdbDevices
            RemoveHandler UsbDeviceDetector.GetInstance().OnUsbStateChanged, AddressOf Me.OnUsbChangedInvoke
            RemoveHandler UsbDeviceDetector.GetInstance().OnDoDriverDownloadInstall, AddressOf Me.OnDoDriverDownloadInstall
            If Not Me.mthdInstallDriver Is Nothing AndAlso Me.mthdInstallDriver.IsAlive Then

                Me.mthdInstallDriver.Abort()


            End If
            Me.mStatDevices.Clear()
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
