' A user control that asks a phone to switch its input method on and shows one of four full-size
' child views: connecting, failure, a USB guide or the input view. StartAirIme builds the views
' and the floating input box once and shows the connecting view. It then runs ThreadStartAirIme on
' a background thread, which checks the subnet, asks the phone, records the answer in the device
' settings and hands it to ShowStarted on the UI thread. mAirImeSetting and the shared
' SkipUSBGuide flag decide which view RefreshView and ShowStarted pick. Closing sends a close
' request, and on success logs it and raises OnClose.
Imports quameVik.Android

Public Class ucAirIme

    Private mUSBConnectGuide As ucAirImeUSBGuide
    Private mAirImeInput As ucAirImeInput
    Private mInputControl As AirInputControl
    Private mAirImeConnecting As ucAirImeConnecting
    Private mAirImeConnectFailure As ucAirImeConnectedFailure
    ''' <summary>
    ''' False until ShowStarted sees Success, and StartAirIme resets it, so RefreshView shows the
    ''' connecting view while a request is pending.
    ''' </summary>
    Private mAirImeSetting As Boolean

    ''' <summary>
    ''' Only set in the shown code: 5 after a successful start, -1 after a failed start or a
    ''' successful close.
    ''' </summary>
    Private mAirImeControl As Integer 'Airime控制器，大于0时推送的消息中含Airime状态

    Private mInAirImeInput As Boolean

    Public Event OnClose As EventHandler
    Public Event OnConnectStatusChanged As EventHandler(Of AirEventArgs)

    Private mIsAutoSwitch As Boolean

    Private mConnectThreadID As String

    Private AndEventDev As AirDevice
    ''' <summary>1 once the user skipped the USB guide: later starts go straight to the input.</summary>
    Private Shared SkipUSBGuide As Integer

    Private ReadOnly Property DevIP As String
        Get
            ' Nothing when no device was given, and callers pass that straight to the helper.
            Return AndEventDev?.IP
        End Get
    End Property

    ''' <summary>USBMode while the phone is on this PC's USB (adb lists it).</summary>
    Private ReadOnly Property AndEventType As EventType
        Get
            ' Evaluated on every read, so plugging or unplugging the cable between calls changes
            ' which view is chosen.
            Return If(AndEventDev IsNot Nothing AndAlso UsbDeviceDetector.GetInstance().ContainsDevice(AndEventDev.SerialNumber), EventType.USBMode, EventType.Connect)
        End Get
    End Property


    Public Sub New(ByVal dev As AirDevice)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        AndEventDev = dev

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.pnlTools.Visible = False
    End Sub

    ''' <summary>
    ''' Each view fills the control with a 2-pixel bottom padding and starts hidden, and each Show
    ''' method hides the other three and shows one.
    ''' </summary>
    Private Sub InitControl()
        mUSBConnectGuide = New ucAirImeUSBGuide(AndEventDev)
        mUSBConnectGuide.Dock = DockStyle.Fill
        mUSBConnectGuide.Padding = New Padding(0, 0, 0, 2)
        AddHandler mUSBConnectGuide.OnUSBStartAirIMESuccess, AddressOf OnUSBStartAirIMESuccess
        AddHandler mUSBConnectGuide.OnSkip, AddressOf OnSkip
        mUSBConnectGuide.Visible = False

        ' mInputControl must already exist because the input view receives it, so StartAirIme
        ' calls InitInputControl before this.
        mAirImeInput = New ucAirImeInput(AndEventDev, mInputControl)
        AddHandler mAirImeInput.UseAirDroidIME, AddressOf UseAirDroidIme
        AddHandler mAirImeInput.CloseAirIme, AddressOf CloseAirIme
        mAirImeInput.Dock = DockStyle.Fill
        mAirImeInput.Padding = New Padding(0, 0, 0, 2)

        mAirImeInput.Visible = False

        mAirImeConnecting = New ucAirImeConnecting()
        mAirImeConnecting.Dock = DockStyle.Fill
        mAirImeConnecting.Padding = New Padding(0, 0, 0, 2)
        mAirImeConnecting.Visible = False

        mAirImeConnectFailure = New ucAirImeConnectedFailure()
        mAirImeConnectFailure.Dock = DockStyle.Fill
        mAirImeConnectFailure.Padding = New Padding(0, 0, 0, 2)
        AddHandler mAirImeConnectFailure.Retry, AddressOf mAirImeConnectFailure_Retry
        mAirImeConnectFailure.Visible = False


        Me.Controls.Add(mAirImeConnecting)
        Me.Controls.Add(mAirImeInput)
        Me.Controls.Add(mAirImeConnectFailure)
        Me.Controls.Add(mUSBConnectGuide)
        mAirImeInput.BringToFront()

    End Sub

    ' 显示正在链接airime
    Private Sub ShowConnecting()
        mAirImeConnectFailure.Visible = False
        mAirImeInput.Visible = False
        mUSBConnectGuide.Visible = False


        mAirImeConnecting.Visible = True
        mAirImeConnecting.BringToFront()

    End Sub

    ' 显示链接失败
    Private Sub ShowConnectFailure()
        mAirImeConnecting.Visible = False
        mAirImeInput.Visible = False
        mUSBConnectGuide.Visible = False

        mAirImeConnectFailure.Visible = True
        mAirImeConnectFailure.BringToFront()

    End Sub

    ''' <summary>
    ''' Repeats the full start; the views already exist, so only the state reset, connecting view
    ''' and background request run again.
    ''' </summary>
    Private Sub mAirImeConnectFailure_Retry(sender As Object, e As EventArgs)
        StartAirIme()
    End Sub

    ' 显示用于输入的ime
    Private Sub InitInputControl()

        ' Placed from the parent's location: with the parent at (100, 50) and this control
        ' 400×300, the box is at (390, 410), 398 wide and 150 high.
        Dim pt As Point = Me.Parent.Location()
        Dim _size As Size = Me.Size()
        Me.mInputControl = New AirInputControl(pt.X + _size.Width - 110, pt.Y + 210 + _size.Height - 150, _size.Width - 2, 150)
        Me.mInputControl.BackColor = Color.FromArgb(235, 245, 250)
        ' Owned by the parent rather than this control, so swapping child views here does not hide
        ' it.
        Me.mInputControl.Parent = Me.Parent
        Me.mInputControl.Device = AndEventDev

        AddHandler mInputControl.UseAirDroidImeResult, AddressOf mInputControl_UseAirDroidImeResult

    End Sub

    Private Sub mInputControl_UseAirDroidImeResult(sender As Object, e As EventArgs)
        ' Only a visible box is told, and it gets the literal 0 rather than a code from the phone.
        If (mInputControl.Visible) Then
            mInputControl.SetUseAirDroidImeResult(0)
        End If
    End Sub

    ' 显示用于输入的ime
    Private Sub ShowInput()
        mAirImeConnectFailure.Visible = False
        mAirImeConnecting.Visible = False
        mUSBConnectGuide.Visible = False

        mAirImeInput.Visible = True
        mAirImeInput.BringToFront()
        mAirImeInput.InputFocus()
    End Sub

    ''' <summary>
    ''' Does nothing while hidden; otherwise connecting before the phone answers, then the USB guide
    ''' for a USB-attached phone whose guide was not skipped, else the input view.
    ''' </summary>
    Public Sub RefreshView()

        If Me.Visible() Then
            If (Me.mAirImeSetting) Then
                If (AndEventType = EventType.USBMode And SkipUSBGuide = 0) Then
                    ShowUSBConnectGuide()
                Else
                    ShowInput()
                End If
            Else
                ShowConnecting()
            End If

        End If
    End Sub

    Public Sub StartAirIme()
        Dim threadId As String = System.Guid.NewGuid.ToString()
        mConnectThreadID = threadId

        ' The views are made and shown here, on the UI thread that owns them; the thread only asks the phone.
        If mAirImeInput Is Nothing Then
            Me.pnlTools.BindToDev(AndEventDev)
            InitInputControl()
            InitControl()
        End If
        ' Resetting mAirImeSetting keeps the connecting view up until ShowStarted runs.
        mIsAutoSwitch = True
        mAirImeSetting = False
        RefreshView()

        Dim bckThread As System.Threading.Thread
        bckThread = New System.Threading.Thread(AddressOf ThreadStartAirIme)
        ' Started only after the views exist and the connecting view is showing, so ShowStarted
        ' finds them built.
        bckThread.Start()
    End Sub


    ''' <summary>
    ''' Asks the phone to switch its input method on (StartAirIme runs this on its own thread), then
    ''' shows the answer on the UI thread.
    ''' </summary>
    Public Sub ThreadStartAirIme()
        Dim code As AirErrorCode

        ' A phone on another subnet is not asked; the different-LAN code then takes the same
        ' recording and display path as a real answer.
        If (False = LANHelper.IsSameSubnet(AndEventDev)) Then
            code = AirErrorCode.m_E_ENABLE_AIRIME_DIFFERENT_LAN
        Else
            code = AndeventAirIMEHelper.StartUseAirime(DevIP)
        End If


        If AndEventDev IsNot Nothing Then
            ' Recorded for success and failure alike, before the disposal check, so the result is
            ' stored even if nothing can be shown.
            AndEventDev.Settings.SetAirImeSharedInfo(AirIMECmdType.StartUseAirime, code)
        End If

        ' A disposed control, or one without a handle, cannot be invoked on, so the result is only
        ' recorded.
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Return
        Me.SafeInvoke(Sub() ShowStarted(code))
    End Sub

    ''' <summary>
    ''' When hidden the result is dropped, mAirImeSetting stays False, and a later RefreshView shows
    ''' the connecting view.
    ''' </summary>
    Private Sub ShowStarted(code As AirErrorCode)
        If Me.Visible Then
            If code = AirErrorCode.Success Then

                mAirImeControl = 5
                mAirImeSetting = True

                If (AndEventType = EventType.USBMode And SkipUSBGuide = 0) Then
                    ShowUSBConnectGuide()
                Else
                    ShowInput()
                End If
                ' The phone answered: typing may go to it.
                mInputControl.SetUseAirDroidImeResult(code)
            Else
                mAirImeControl = -1
                ShowConnectFailure()
                ' Only failed starts are logged here; a success is logged only by CloseAirIme.
                SendAirImeOpStat(code)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the start, the request runs on the calling thread with an extra argument 2, and its
    ''' code is used directly.
    ''' </summary>
    Public Sub CloseAirIme()
        Dim code As AirErrorCode
        code = AndeventAirIMEHelper.StartUseAirime(DevIP, 2)

        If AndEventDev IsNot Nothing Then
            AndEventDev.Settings.SetAirImeSharedInfo(AirIMECmdType.CloseAirime, code)
        End If

        ' On failure, or while hidden, nothing changes and OnClose is not raised.
        If Me.Visible Then
            If (code = AirErrorCode.Success) Then
                SendAirImeOpStat(code)
                RaiseEvent OnClose(Me, EventArgs.Empty)
                ' 关闭airime后停止推送airime消息
                mAirImeControl = -1
            Else
                ' 关闭airime 失败
            End If
        End If
    End Sub


    Private Sub ShowUSBConnectGuide()
        mAirImeConnectFailure.Visible = False
        mAirImeConnecting.Visible = False
        mAirImeInput.Visible = False


        mUSBConnectGuide.Visible = True
        mUSBConnectGuide.BringToFront()
    End Sub

    Private Sub OnUSBStartAirIMESuccess(sender As Object, e As EventArgs)
        ' Marshalled with SafeInvoke, whereas OnSkip calls ShowInput directly.
        Me.SafeInvoke(AddressOf ShowInput)
    End Sub


    Private Sub OnSkip(sender As Object, e As EventArgs)
        ' Written to the shared field, so later starts from any instance go straight to the input
        ' view.
        SkipUSBGuide = 1
        ShowInput()
    End Sub

    Private Sub UseAirDroidIme()

        ' Chosen from the USB state at the moment of the request.
        If AndEventType = EventType.USBMode Then
            ' USB 相关的方法
            UseAirDroidImeUSB()
        Else
            UseAirDroidImeAirMode()
        End If
    End Sub

    Private Sub UseAirDroidImeUSB()
        ' Until the guide is skipped, the request only shows the guide, and the phone is not
        ' asked.
        If SkipUSBGuide = 0 Then
            ShowUSBConnectGuide()
        Else
            UseAirDroidImeAirMode()
        End If
    End Sub

    Private Sub UseAirDroidImeAirMode()
        ' Its code goes straight to the input box, with no subnet check and nothing recorded in
        ' the device settings.
        mInputControl.SetUseAirDroidImeResult(AndeventAirIMEHelper.StartUseAirime(DevIP))
    End Sub

    Private Sub SendAirImeOpStat(ByVal code As AirErrorCode)
        ' Logging errors are caught and logged as a crash message, so they never reach the start
        ' or close paths.
        Try
            AirLogHelper.AirLog(AndEventDev, AirLogConst.MODULE_AIR_IME, AirLogConst.OPERATION_STATUS, code)
        Catch ex As Exception
            AirLogHelper.AirLog(AirLogConst.PCLOGTYPE_DEBUG_CRASH, AirLogConst.CRASH, ex.Message)
        End Try

    End Sub

    Private Sub SendAirImeOpStat(ByVal code As AirErrorCode, ByVal strError As String)
        Try
            AirLogHelper.AirLog(AndEventDev, AirLogConst.MODULE_AIR_IME, AirLogConst.OPERATION_STATUS, code, strError)
        Catch ex As Exception
            AirLogHelper.AirLog(AirLogConst.PCLOGTYPE_DEBUG_CRASH, AirLogConst.CRASH, ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' Same path as the input view's CloseAirIme event.
        CloseAirIme()
    End Sub
End Class
