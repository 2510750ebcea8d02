' A user control guides the user through starting screen mirroring over USB with adb. It opens on
' the guide view; the start button switches to connecting, waits briefly, then asks the mirror
' manager to start on the first adb device and raises OnUSBStartAirIMESuccess when that completes.
' On an adb connection timeout it retries on a worker thread by launching the phone app's activity
' through adb and checking the manager's client. Other failures pick a hint style through
' blnNotRootSucceed before showing the failed view. Every visual change goes through SwitchView,
' which marshals onto the UI thread.
Imports quameVik.Android
Imports quameVik.Android.Driver.Interop
Imports quameVik.CoreFoundation
Imports quameVik.Core
Imports quameVik.Device
Imports System.Threading.Tasks

Public Class ucAirImeUSBGuide
    Private mLanguage As LanguageInterface
    Private mBlnVncConnectSucced As Boolean
    Private Shared mNeedUsbConnectedDevice As New Dictionary(Of String, String)

    Public Event OnUSBStartAirIMESuccess As EventHandler(Of EventArgs)
    Public Event OnSkip As EventHandler

    ''' <summary>
    ''' False selects the short blue hint in SwitchView and True the taller light one; only the
    ''' non-timeout failure branch of the start button sets it.
    ''' </summary>
    Private blnNotRootSucceed As Boolean
    ''' <summary>
    ''' Guard that lets StartAirMirrorViaADB start mirroring at most once per instance, since
    ''' nothing resets it.
    ''' </summary>
    Private mHasStartADBAirMirror As Boolean
    Public HasSuccess As Boolean
    Private mView As USBConnectState

    Public Sub New()
        ' The dev argument is not read by the other constructor, so passing Nothing changes
        ' nothing there.
        Me.New(Nothing)
    End Sub

    Public Sub New(ByVal dev As AirDevice)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' This must be assigned before SwitchView below. Without a handle InvokeRequired is False,
        ' so the view code runs at once and reads mLanguage texts.
        Me.mLanguage = App.Language
        Me.mBlnVncConnectSucced = False
        HasSuccess = False
        SwitchView(USBConnectState.Guide)


    End Sub

    ''' <summary>
    ''' 开始usb投屏
    ''' </summary>
    Private Async Sub btnStartUSB_Click(sender As Object, e As EventArgs) Handles btnStartUSB.Click
        SwitchView(USBConnectState.connecting)
        Try
            '引导的正常性，所以选择第一台设备Plugins(0)
            Await Task.Delay(500)
            ' Plugins(0) re-queries adb and throws when no device is listed; the general Catch
            ' then shows the failed view.
            Await StartADBAirMirror(Plugins(0).ID)
            RaiseEvent OnUSBStartAirIMESuccess(Me, EventArgs.Empty)

        Catch ex1 As AirMirroException
            '处理等待超时的情况
            If ex1.Error = AirErrorCode.ADBConnectionTimeout Then
                '由于大部分手机挂起设备都会重启usb，设备重启完后还是尝试用adb投屏，如果成功则这台设备就作为今天测试的设备，不再出手机可以解挂起和usb调试的弹窗
                TryFristDeviceWebsocketAirMirror()
            Else
                ' OrElse keeps Plugins(0) from being read on an empty list. Example: root off with
                ' SDK 24 gives False (blue hint), while root on or SDK 23 gives True.
                If Plugins.Count < 1 _
                OrElse Status.Root = False AndAlso Plugins(0).SDK >= 24 Then
                    blnNotRootSucceed = False
                Else
                    blnNotRootSucceed = True
                End If
                SwitchView(USBConnectState.failed)


            End If
        Catch ex2 As Exception
            ' Any other error, including having no device, shows the failed view but leaves the
            ' previous hint style in place.
            SwitchView(USBConnectState.failed)
        End Try

    End Sub

    Public Sub OnUsbChanged(sender As Object, e As UsbDeviceEventArgs)
        ''设备连接
        ''开始投屏
        ''设备触发usb变更通知
        ''①如果没有手机id，则不处理
        ''②如果有手机id，这次触发的可不是此手机id，则不处理，视作设备切换
        ''③如果有手机id，并且这次触发的是此手机id，则认为是服务掉线，提示重新usb投屏。

        If HasSuccess Then

            ' Once mirroring has succeeded, USB changes no longer replace the view.
            Exit Sub
        End If

        ' Before success, any USB change counts as a break in the guide and shows the failed view.
        SwitchView(USBConnectState.failed)
    End Sub


    Public Sub OnUsbStateChanged(sender As Object, e As UsbDeviceEventArgs)
        ''设备断连
        ''没有在引导中途断连

        ''设备状态变更通知
        ''②如果设备一直attached，，但是没有state变更，则不处理
        ''①如果设备断连 , 则不处理
        ''②如果设备没断连，而且触发的设备id不是目前的设备id，则不处理
        ''③如果设备没断连，而且设备的触发id是目前手机id，

        ''开始投屏
        ''USb引导

        If HasSuccess OrElse Not Plugins.Any Then

            ' Nothing to retry after success or when adb lists no device.
            Exit Sub
        End If

        ' The returned task is not awaited, so this handler returns before mirroring finishes.
        ' A fault in the task is observed and shows the failed view.
        StartADBAirMirror(e.DeviceId).ContinueWith(Sub(t) SwitchView(USBConnectState.failed), TaskContinuationOptions.OnlyOnFaulted)

    End Sub

    ''' <summary>
    ''' 第一台设备，通过投屏文件的webscoket连接尝试端口连接
    ''' </summary>

    Private Sub TryFristDeviceWebsocketAirMirror()
        ' Adb calls block, so they run on a worker thread, and only UIDispatcher and SwitchView
        ' touch controls.
        Task.Run(Sub()
                     Try
                         '更新设备列表
                         Dim dt = MainView.UpdateListView(Plugins(0).ID)
                         UIDispatcher(Sub()
                                          MainView.AirDeviceDatatable = dt
                                      End Sub)

                         '通过 APK 启动ADB投屏端口
                         SwitchView(USBConnectState.connecting)
                         ' Starts the app activity via am start; output containing "Error:" is
                         ' treated as a launch failure.
                         Dim result = Status.ADB.Execute(Plugins(0).ID, $"shell am start -n {Constants.PackageName}/{Constants.ActivityName}")
                         If result.Contains("Error:") Then
                             SwitchView(USBConnectState.connectfailed)
                             Exit Sub
                         End If

                         '这里开始时channel端口连接超时
                         Dim client = AirMirrorController.Manager.Client(Plugins(0).ID)

                         ' Mirroring counts as started only if the manager has a client for this
                         ' device and it reports connected.
                         If client Is Nothing OrElse Not client.Connected Then
                             SwitchView(USBConnectState.connectfailed)
                         Else
                             ' Raised on the worker thread, so handlers do not run on the UI
                             ' thread.
                             RaiseEvent OnUSBStartAirIMESuccess(Me, EventArgs.Empty)
                         End If

                     Catch ex As Exception

                         SwitchView(USBConnectState.connectfailed)
                     End Try
                 End Sub)
    End Sub

    Private Sub StartAirMirrorViaADB(objDeviceID As Object)
        Try
            Dim strDeviceId = objDeviceID
            If mHasStartADBAirMirror Then Exit Sub
            mHasStartADBAirMirror = True
            ' Blocks up to 5000 ms. On timeout it shows failed while the start task keeps running,
            ' and a fault before then surfaces as an exception caught below.
            If Not StartADBAirMirror(strDeviceId).Wait(5000) Then
                SwitchView(USBConnectState.failed)
            End If

        Catch ex As Exception
            SwitchView(USBConnectState.failed)
        End Try
    End Sub

    Private Sub OnDoDriverDownloadInstall(sender As Object, e As UsbDriverEventArgs)
    End Sub

    Private Sub OnAndroidDeviceNeedEnableUsbDebug(sender As Object, e As AndroidUsbEventArgs)
    End Sub

    Public Sub OnUsbChangedInvoke(sender As Object, e As UsbDeviceEventArgs)
        ' Invoke needs a window handle, so notifications arriving before the handle exists are
        ' dropped.
        If Me.IsHandleCreated = True Then Helper.UIDispatcher(Sub()
                                                                  OnUsbChanged(sender, e)
                                                              End Sub)
    End Sub

    Private Sub OnConnectFailed(sender As Object, e As EventArgs)

    End Sub

    Private Sub SwitchView(state As USBConnectState)
        UIDispatcher(Sub()
                         mView = state
                         ' Shows the given controls and hides every other direct child; controls
                         ' nested in containers are not touched.
                         Dim visible = Sub(ctrls As Control())
                                           ctrls.ToList.ForEach(Sub(ctrl) ctrl.Visible = True)
                                           For Each ctrl As Control In Me.Controls
                                               If ctrls.Contains(ctrl) Then Continue For
                                               ctrl.Visible = False
                                           Next
                                       End Sub

                         Select Case state
                             Case AirClient.USBConnectState.guide
                                 visible({Me.lblTitle, Me.lblSubTitle, Me.btnStartUSB, Me.btnSkip, Me.picAutoSwitch})
                                 Me.lblTitle.Text = mLanguage.USBStep1Hint1
                                 Me.lblSubTitle.Text = mLanguage.USBDebugDescription

                             Case AirClient.USBConnectState.connecting
                                 visible({Me.lblTitle, Me.picConnecting})
                                 Me.lblTitle.Text = mLanguage.USBConnecting

                             ' Both failure states share one hint button, styled by
                             ' blnNotRootSucceed.
                             Case AirClient.USBConnectState.failed, AirClient.USBConnectState.ConnectFailed
                                 visible({Me.btnHint})
                                 If blnNotRootSucceed = False Then
                                     Me.btnHint.Height = 37
                                     Me.btnHint.Text = mLanguage.USBConnectFailedHint2
                                     Me.btnHint.BackColor = Helper.GetColor(38, 122, 230)
                                     Me.btnHint.ForeColor = Helper.GetColor(255, 255, 255)
                                 Else
                                     Me.btnHint.Height = 60
                                     Me.btnHint.Text = mLanguage.USBAdbConnectFailure
                                     Me.btnHint.BackColor = Helper.GetColor(245, 247, 250)
                                     Me.btnHint.ForeColor = Helper.GetColor(38, 38, 38)
                                 End If
                         End Select
                     End Sub)
    End Sub

    Private Sub btnSkip_Click(sender As Object, e As EventArgs) Handles btnSkip.Click
        RaiseEvent OnSkip(Me, EventArgs.Empty)
    End Sub

    Private Sub lblConnectFailureHint2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
        ' Opens the USB connection help page in the browser.
        Dim uri As String = "https://help.example/#/framework/tutorial/usbConnect"
        Helper.OpenWebPage(uri)


    End Sub

    ''' <summary>The phones on this PC's USB, as adb lists them, each with its Android API level.</summary>
    Private ReadOnly Property Plugins As List(Of UsbDevice)
        Get
            ' Rebuilt on each access, so every read of Plugins(0) runs device detection again.
            Dim list = UsbDeviceDetector.GetInstance().AdbDevices.Values.ToList()
            ' Only devices with no known API level are queried. Example: output "29" plus a
            ' newline, trimmed, parses to 29; unparsable output leaves 0, so the query repeats on
            ' the next access.
            For Each dev In list.Where(Function(d) d.SDK = 0)
                Integer.TryParse(Status.ADB.Execute(dev.ID, "shell getprop ro.build.version.sdk").Trim(), dev.SDK)
            Next
            Return list
        End Get
    End Property

    Private Function StartADBAirMirror(id As String) As Task
        ' Whether the task completes or faults depends entirely on the manager's Start.
        Return AirMirrorController.Manager.Start(id)
    End Function

    Private Sub UIDispatcher(action As Action)
        ' Invoke blocks the caller until the UI thread has run the action, so views switch in call
        ' order.
        If Me.InvokeRequired Then Me.Invoke(action) Else action()
    End Sub

End Class
