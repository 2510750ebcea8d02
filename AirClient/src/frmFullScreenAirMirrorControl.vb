' Shows the mirrored device image full screen on one chosen monitor and passes mouse input on that
' image to a swappable state object. ShowFullScreen stores the target screen and hides buttons
' based on whether frmMain holds virtual-display or camera parameters. It then lays out the
' controls and shows and activates the form. Mouse events on pbScreenImage go to State, which can
' call the Fire methods to raise this form's public events for its owner. RefreshImage swaps in
' new frames and keeps its own copy during virtual-display and camera sessions, while
' SetPromptMessage creates a prompt window on demand and centres it on the image.
Imports quameVik.Android
Imports quameVik.Components
Imports Microsoft.Win32
Imports System.Threading

Public Class frmFullScreenAirMirrorControl
#Region "变量"
    ''' <summary>
    ''' Target monitor, set only through the Screen property; RemoteControlAccessibilityState drops
    ''' mouse events while it is Nothing.
    ''' </summary>
    Private mScreen As Screen
    Private mSizeZoomRatio As Double
    ''' <summary>
    ''' Height of the function panel, used to centre pnlFunction vertically in
    ''' RefreshPhoneFunctionButtonSizeLocation.
    ''' </summary>
    Private mFuntcionHeight As Integer
    Private mTopInterval As Integer
    Private mBottonInterval As Integer
    ''' <summary>
    ''' Its Bottom plus mBottonInterval gives the top edge of the input box.
    ''' </summary>
    Private mScreenImageRectangle As Rectangle
    Private mThirdlyIsTaskList As Boolean
    Private mPromptMessage As frmPromptMessage
    Private mUserTranscribe As Boolean
    Private mUserTranscribeWidth As Integer
    Private mState As StateBase
    ''' <summary>
    ''' Starts at 0 and moves in steps of 25 through the zoom buttons, with no bound applied in this
    ''' class.
    ''' </summary>
    Private mAccessibilityZoom As Double
    Private mHintLeft As Integer
    Private mHintWidth As Integer
#End Region
#Region "构造函数和初始化"
    Public Sub New(ByVal dev As AirDevice)

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.pnlExitHint.Visible = frmMain.RemoteControlPayControl = RemoteControlMode.Always
        Me.lblHint.Text = frmMain.RemoteControlPayPrompt
        Me.mAccessibilityZoom = 0
        Me.mHintLeft = 0
        ' Right edge of the exit-hint panel, e.g. Left 10 and Width 200 give 210.
        Me.mHintWidth = Me.pnlExitHint.Width + Me.pnlExitHint.Left
    End Sub

    Public Property Screen() As System.Windows.Forms.Screen
        Get
            Return Me.mScreen
        End Get
        Set(ByVal value As System.Windows.Forms.Screen)
            Me.mScreen = value
        End Set
    End Property

    Public ReadOnly Property InputBox() As TextBox
        Get
            Return Me.txtInputBox
        End Get
    End Property

    Public WriteOnly Property ThirdlyIsTaskList() As Boolean
        Set(ByVal value As Boolean)
            Me.mThirdlyIsTaskList = value
        End Set
    End Property

    Public WriteOnly Property ScreenImageCursor() As Cursor
        Set(ByVal value As Cursor)
            Me.pbScreenImage.Cursor = value
        End Set
    End Property

    '是否是虚拟显示器
    Private ReadOnly Property IsVirtualDisplay As Boolean
        Get
            Return frmMain.DialogVirtualDisplayParams IsNot Nothing AndAlso frmMain.DialogVirtualDisplayParams.AirModel = AirModelKey.ExtraScreen
        End Get
    End Property

    '是否是摄像头
    Private ReadOnly Property IsCamera As Boolean
        Get
            Return frmMain.DialogCameraParams IsNot Nothing AndAlso frmMain.DialogCameraParams.AirModel = AirModelKey.VideoCam
        End Get
    End Property
    Public Property State() As StateBase
        Get
            Return Me.mState
        End Get
        Set(ByVal value As StateBase)
            Me.mState = value
        End Set
    End Property
    ''' <summary>
    ''' Hides and disables the device-control buttons for a virtual-display session; when handling
    ''' is forbidden, the definition button keeps its earlier visibility but stays disabled.
    ''' </summary>
    Private Sub SetVirtualDisplayButtonStatus(ByVal blnForbidHandle As Boolean)
        ' Captured before the button is hidden so it can be restored below.
        Dim eDefinition = Me.btnDefinition.Visible
        Me.btnDefinition.Visible = False
        Me.btnDefinition.Enabled = False
        Me.btnQuality.Visible = False
        Me.btnQuality.Enabled = False
        Me.btnInput.Visible = False
        Me.btnInput.Enabled = False
        Me.btnRotate.Visible = False
        Me.btnRotate.Enabled = False
        Me.btnMenu.Visible = False
        Me.btnInput.Enabled = False
        Me.btnListening.Visible = False
        Me.btnListening.Enabled = False

        If blnForbidHandle Then
            Me.btnDefinition.Visible = eDefinition
            Me.btnDefinition.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Camera sessions hide the same controls as virtual-display sessions, but the listening button
    ''' is left untouched.
    ''' </summary>
    Private Sub SetCameraButtonStatus(ByVal blnForbidHandle As Boolean)
        Me.btnDefinition.Visible = False
        Me.btnDefinition.Enabled = False
        Me.btnQuality.Visible = False
        Me.btnQuality.Enabled = False
        Me.btnInput.Visible = False
        Me.btnInput.Enabled = False
        Me.btnRotate.Visible = False
        Me.btnRotate.Enabled = False
        Me.btnMenu.Visible = False
        Me.btnInput.Enabled = False
    End Sub
    ''' <summary>
    ''' Resets the recording-time label to zero and sets the same flag that the ThirdlyIsTaskList
    ''' property writes.
    ''' </summary>
    Private Sub InitActionMenu()
        Me.lblRecordTime.Text = "00:00"
        Me.mThirdlyIsTaskList = True
    End Sub
#End Region

#Region "布局"
    Public Sub ShowFullScreen(ByVal mScreen As Screen)
        ' The parameter shadows the field of the same name, so the value reaches the field through
        ' the Screen property.
        Me.Screen = mScreen
        Dim blnHasChange As Boolean
        '如果是虚拟显示器投屏
        If Me.IsVirtualDisplay Then
            Dim blnForbidHandle As Boolean
            If frmMain.DialogVirtualDisplayParams IsNot Nothing Then blnForbidHandle = frmMain.DialogVirtualDisplayParams.ForbidHandle
            Me.SetVirtualDisplayButtonStatus(blnForbidHandle)
        '如果只是摄像头投屏，将所有按钮隐藏
        ElseIf Me.IsCamera Then
            Dim blnForbidHandle As Boolean
            Me.SetCameraButtonStatus(blnForbidHandle)
        Else
            ' In a normal mirroring session a visible quality button is hidden, and blnHasChange
            ' records this so frmMain can rebuild its function buttons.
            If Me.btnQuality.Visible Then
                blnHasChange = True
                Me.btnQuality.Visible = False
            End If
        End If

        ' Layout runs before Show, so the form first appears with its controls already placed.
        Me.RefreshSizeLocation()
        Me.Show()
        Me.Activate()
        ' Runs only after the form is shown and activated, and only if this call hid the quality
        ' button.
        If blnHasChange Then frmMain.RefreshFunctionButtons()
    End Sub
    ''' <summary>
    ''' The later steps read pbScreenImage's current bounds, and the prompt message is centred on
    ''' them, so the screen-image step runs first.
    ''' </summary>
    Private Sub RefreshSizeLocation()
        Me.RefreshScreenImage(frmMain.ForbidHandleRatio)
        Me.RefreshPhoneFunctionButtonSizeLocation()
        Me.RefreshInputBoxSizeLocation()

        Me.RefreshPromptMessage()
        Me.RefreshActionMenu()
    End Sub
    Private Sub RefreshScreenImage(dblRatio As Double)


        ' The listening button is shown only when the last opened windows table enables it and the
        ' session is not a virtual display.
        Me.btnListening.Visible = DevRecord.LastOpenedWindowsTable.ShowListeningFunction AndAlso Not Me.IsVirtualDisplay
    End Sub

    Private Sub RefreshPhoneFunctionButtonSizeLocation()
        ' The panel sits directly right of the image, e.g. image Left 100 and Width 800 put it at
        ' 900.
        Me.pnlFunction.Left = Me.pbScreenImage.Left + Me.pbScreenImage.Width
        ' Centres the panel in the form height, shifted by mTopInterval; e.g. Height 1080, panel
        ' height 480 and interval 0 give Top 300.
        Me.pnlFunction.Top = Me.mTopInterval + (Me.Height - Me.mFuntcionHeight) / 2
    End Sub

    Private Sub RefreshInputBoxSizeLocation()
        ' The width is half the horizontal space left after the panel and the image, e.g. (1920 -
        ' 60 - 1260) / 2 = 300; the Double quotient is converted back to Integer.
        Me.txtInputBox.Size = New Size((Me.Width - Me.pnlFunction.Width - Me.pbScreenImage.Width) / 2, Me.txtInputBox.Height)
        ' Placed at the left edge, mBottonInterval below the bottom of the image rectangle.
        Me.txtInputBox.Location = New Point(0, Me.mScreenImageRectangle.Bottom + Me.mBottonInterval)
    End Sub


    Private Sub RefreshPromptMessage()
        If Me.mPromptMessage IsNot Nothing Then
            ' Passes the form size and the screen point at the image centre, e.g. Location (0,0)
            ' with image Left 100, Width 800, Top 0 and Height 600 gives (500,300).
            Me.mPromptMessage.SetLocationOfFullScreen(Me.Size, Me.Location + New Size(Me.pbScreenImage.Left + Me.pbScreenImage.Width / 2, Me.pbScreenImage.Top + Me.pbScreenImage.Height / 2))
        End If

    End Sub


    Private Sub RefreshActionMenu()

    End Sub
#End Region

#Region "事件"

    ''' <summary>
    ''' Events for the form's owner; within this class only ScreenImageMouseDown,
    ''' ScreenImageMouseMove, ScreenImageMouseUp and SendRemoteSupportGesture are raised, each
    ''' through its Fire method.
    ''' </summary>
    Public Event ScreenshotClick As EventHandler
    Public Event SaveAsClick As EventHandler
    Public Event OpenFolder As EventHandler
    Public Event SaveToClip As EventHandler
    Public Event TranscribeClice As EventHandler
    Public Event BackClick As EventHandler
    Public Event HomeClick As EventHandler
    Public Event MenuClick As EventHandler
    Public Event TaskListClick As EventHandler
    Public Event InputClick As EventHandler
    Public Event SwitchDefinition As EventHandler
    Public Event NormalClick As EventHandler
    Public Event ScreenImageMouseDown As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseMove As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseUp As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseWheel As EventHandler(Of MouseEventArgs)
    Public Event FormKeyDown As EventHandler(Of KeyEventArgs)
    Public Event FormKeyPress As EventHandler(Of KeyPressEventArgs)
    Public Event OpenScreenShot As EventHandler
    Public Event OpenVideo As EventHandler
    Public Event AmendRotate As EventHandler
    Public Event ExitAirMirror As EventHandler
    Public Event SwitchQuality As EventHandler(Of ScreenshotDefinitionEventArgs)
    Public Event ListeningClick As EventHandler
    Public Event SendRemoteSupportGesture As EventHandler(Of RemoteSupportGestureEventArgs)
#End Region

#Region "状态机事件触发"
    ''' <summary>
    ''' RaiseEvent works only inside the declaring class, so state objects raise the form's events
    ''' through these public Fire methods.
    ''' </summary>
    Public Overloads Sub FireMouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent ScreenImageMouseDown(sender, e)
    End Sub
    Public Overloads Sub FireMouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent ScreenImageMouseMove(sender, e)
    End Sub
    Public Overloads Sub FireMouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        RaiseEvent ScreenImageMouseUp(sender, e)
    End Sub
    Public Overloads Sub FireSendRemoteSupportGesture(ByVal sender As Object, ByVal e As RemoteSupportGestureEventArgs)
        RaiseEvent SendRemoteSupportGesture(sender, e)
    End Sub
#End Region

#Region "公开函数"
    Private mQuality As ScreenshotDefinition
    Private mRatio As Double
    Private mOwnedFrame As Bitmap

    ''' <summary>
    ''' In virtual-display and camera sessions the frame is copied into a bitmap this form owns;
    ''' otherwise the caller's image is shown directly and the owned copy is left as it is.
    ''' </summary>
    Public Sub RefreshImage(imNewScreenImage As Image)
        '不论在哪个定义当中，都应该返回原始图片
        If Me.IsVirtualDisplay OrElse Me.IsCamera Then
            ' Same size as the incoming frame, so the copy is drawn at a one-to-one scale.
            Dim bnOriginal As New Bitmap(imNewScreenImage.Width, imNewScreenImage.Height)
            Dim g As Graphics = Graphics.FromImage(bnOriginal)


            g.DrawImage(imNewScreenImage, 0, 0, imNewScreenImage.Width, imNewScreenImage.Height)

            Me.pbScreenImage.Image = bnOriginal
            ' The old frame is disposed only after the picture box points at the new one, so the
            ' box never holds a disposed bitmap.
            If Me.mOwnedFrame IsNot Nothing Then Me.mOwnedFrame.Dispose()
            Me.mOwnedFrame = bnOriginal
            g.Dispose()
        Else
            Me.pbScreenImage.Image = imNewScreenImage
        End If
    End Sub
    Public Sub UserTranscribe(ByVal blnUserTranscribe As Boolean)
        Me.mUserTranscribe = blnUserTranscribe
    End Sub
    Public Sub EnabledTranscribe(ByVal blnEnabledTranscribe As Boolean)
    End Sub
    Public Sub TimeTranscribe(ByVal strTime As String)
    End Sub
    ''' <summary>
    ''' When the device's own input method is not used, text goes through the local input box, so
    ''' that box is brought up and focused.
    ''' </summary>
    Public Sub UserAirInput(ByVal blnUseAirIme As Boolean)
        If Not blnUseAirIme Then
            Me.InputBoxFocus()
        End If
    End Sub
    Public Sub CanInput(ByVal blnCanInput As Boolean)
    End Sub
    Public Sub ForbidHandle(ByVal blnForbidHandle As Boolean)


    End Sub

    Public Sub Definition(blnDefinition As Boolean)


    End Sub

    Public Sub ChangeQuality(quality As ScreenshotDefinition)


    End Sub
    ''' <summary>
    ''' Reuses the prompt window unless it is missing or disposed, and then shows it, positions it,
    ''' and sets its text and state in that order.
    ''' </summary>
    Public Sub SetPromptMessage(ByVal pmsState As PromptMessageState)
        If Me.mPromptMessage Is Nothing OrElse Me.mPromptMessage.IsDisposed Then
            Me.mPromptMessage = New frmPromptMessage()

        End If

        ' Set on every call, including when an existing window is reused.
        Me.mPromptMessage.Opacity = 0

        Me.mPromptMessage.Show()

        ' Placement runs after Show, using the same image-centre point as RefreshPromptMessage.
        Me.RefreshPromptMessage()
        Me.mPromptMessage.Text = "全屏投屏中，请双击任意位置或按[ESC]退出全屏显示"
        Me.mPromptMessage.PromptMessageState = pmsState

    End Sub
    Public Sub FlashChanged(ByVal blnIsFlashOn As Boolean)
    End Sub
    Public Sub StopCamera(ByVal blnIsStopped As Boolean)
    End Sub
    Public Sub SwitchCamera()
    End Sub

    Public Sub SetListentingState(ByVal blnEnable As Boolean, ByVal blnShowTip As Boolean)

    End Sub

    ''' <summary>
    ''' The lost-focus handler hides the box, so it is enabled and shown again before focusing;
    ''' Focus is skipped if the box already has it.
    ''' </summary>
    Private Sub InputBoxFocus()
        If Not Me.txtInputBox.Visible Then
            Me.txtInputBox.Enabled = True
            Me.txtInputBox.Visible = True
        End If
        If Not Me.txtInputBox.Focused Then
            Me.txtInputBox.Focus()
        End If
    End Sub
#End Region

#Region "私有函数"
    Private Sub btnRightTopClose_Click(sender As Object, e As EventArgs)
        Me.Hide()
    End Sub
#End Region

#Region "控制按钮事件"
    Private Sub btnScreenshot_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnScreenshot_MoreClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnVideo_MoreClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub smiSaveAs_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub smiOpenFolder_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub smiSaveToClip_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnVideo_Click(sender As Object, e As EventArgs)


    End Sub
    Private Sub btnBack_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnHome_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub btnMenu_Click(sender As Object, e As EventArgs)
    End Sub
    Private Sub btnTaskList_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnInput_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnDefinition_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnNormal_Click(sender As Object, e As EventArgs)

    End Sub
    Private Sub txtInputBox_LostFocus(sender As Object, e As EventArgs)
        ' Hides the box whenever focus leaves it; InputBoxFocus brings it back.
        Me.txtInputBox.Visible = False
    End Sub

    Private Sub btnRotate_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnQuality_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub btnMore_Click(sender As Object, e As EventArgs)

    End Sub
#End Region

#Region "截图、录屏、录音菜单事件"
    Private Sub frmActionMenu_VisibleChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs)
        ' Each click lowers the zoom by 25 with no lower bound, so it can go below 0; Invalidate
        ' repaints the form.
        Me.mAccessibilityZoom -= 25
        Me.Invalidate()
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs)
        Me.mAccessibilityZoom += 25
        Me.Invalidate()
    End Sub

    Private Sub frmActionMenu_HideActionChanged(sender As Object, e As EventArgs)

    End Sub


#End Region

#Region "窗体事件"

    ''' <summary>
    ''' Moving the pointer onto the image gives it focus, so its wheel and key input go to it.
    ''' </summary>
    Private Sub pbScreenImage_MouseEnter(sender As Object, e As EventArgs) Handles pbScreenImage.MouseEnter
        Me.pbScreenImage.Focus()
    End Sub

    ' 控件事件
    Private Sub pbScreenImage_MouseDown(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseDown
        ' With no state assigned, mouse input on the image is dropped; otherwise the state decides
        ' whether to forward it.
        If Me.mState IsNot Nothing Then
            Me.mState.MouseDown(sender, e)
        End If
    End Sub

    Private Sub pbScreenImage_MouseMove(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseMove
        If Me.mState IsNot Nothing Then
            Me.mState.MouseMove(sender, e)
        End If
    End Sub

    Private Sub pbScreenImage_MouseUp(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseUp
        If Me.mState IsNot Nothing Then
            Me.mState.MouseUp(sender, e)
        End If
    End Sub

    Private Sub pbScreenImage_MouseWheel(sender As Object, e As MouseEventArgs) Handles pbScreenImage.MouseWheel
    End Sub

    Private Sub frmFullScreenAirMirrorControl_MouseWheel(sender As Object, e As MouseEventArgs) Handles Me.MouseWheel
    End Sub

    Private Sub mPromptMessage_ClickPromptMessage(sender As Object, e As EventArgs)
        ' Xor flips only the ShowExit flag of the current state and keeps the other flags, so
        ' repeated clicks toggle it on and off.
        Me.SetPromptMessage(mPromptMessage.PromptMessageState Xor PromptMessageState.ShowExit)
    End Sub

    Private Sub frmFullScreenControl_MouseMove(sender As Object, e As MouseEventArgs)
        Me.RefreshMouseLoaction(e.Location)
    End Sub
    Private Sub frmFullScreenControl_MouseLeave(sender As Object, e As EventArgs)
    End Sub

    Private Sub RefreshMouseLoaction(pnMouse As Point)

    End Sub


    Private mMouseDownLocation As Point
    Private mHasMouseDown As Boolean
    Private mHasMousePressOnOnePoint As Boolean
    Private mHasSendLongPress As Boolean
    Private mMouseDownTimestamp As Long
    Private Sub frmFullScreenAirMirrorControl_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
    End Sub

    Private mHasClose As Boolean
    ''' <summary>
    ''' Command keys get the default processing of the base form.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub frmFullScreenControl_KeyDown(sender As Object, e As KeyEventArgs)
        Me.Refresh()

    End Sub

    Private Sub frmFullScreenControl_KeyPress(sender As Object, e As KeyPressEventArgs)
    End Sub

#End Region

#Region "时间事件 测试"

    Private Sub timTopMost_Tick(sender As Object, e As EventArgs)
        Me.Hide()
    End Sub

    Private Sub frmFullScreenAirMirrorControl_VisibleChanged(sender As Object, e As EventArgs)


    End Sub
#End Region

#Region "退出提示"
    Public Sub ShowExitHint()
        ' Shows the hint only when frmMain still allows it and the mode is OnTime; the timer's
        ' first tick stops itself and hides the panel, so each call shows the hint for one
        ' interval.
        If frmMain.DisplayExitWindowHint AndAlso frmMain.RemoteControlPayControl = RemoteControlMode.OnTime Then
            Me.pnlExitHint.Visible = True
            Me.timCloseExitHint.Start()


        End If

    End Sub

    Private Sub timCloseExitHint_Tick(sender As Object, e As EventArgs)
        Me.timCloseExitHint.Stop()
        Me.pnlExitHint.Visible = False


    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs)
        ' Reuses the tick handler to stop the timer and hide the panel, then turns the hint off in
        ' frmMain so later ShowExitHint calls do nothing.
        Me.timCloseExitHint_Tick(Nothing, Nothing)
        frmMain.DisplayExitWindowHint = False

    End Sub
    Private Sub btnExitFullScreen_Paint(sender As Object, e As EventArgs)

    End Sub

#End Region


#Region "远程支持专业版试用时长相关事件"

    Private Sub btnListening_Click(sender As Object, e As EventArgs)
    End Sub
#End Region


    Private Sub lnkRemoteControlPay_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)

    End Sub

    Private Sub AutoLoginManageAccount(objObject As Object)

    End Sub


    Private Sub AutoLoginExchanged(objObject As Object)

    End Sub

#Region "按钮令牌"

#Region "状态"
    ''' <summary>
    ''' Base for the pointer-state objects: its handlers ignore every event, and subclasses reach
    ''' the form's Fire methods through mParentControl.
    ''' </summary>
    Public Class StateBase
        Protected mParentControl As frmFullScreenAirMirrorControl

        Public Sub New(ByVal parentControl As frmFullScreenAirMirrorControl)
            Me.mParentControl = parentControl
        End Sub

        ' 鼠标事件
        Public Overridable Sub MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        End Sub
        Public Overridable Sub MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        End Sub
        Public Overridable Sub MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        End Sub

        Public Overridable Sub ShowTool()

        End Sub

    End Class
    ''' <summary>
    ''' Forwards each mouse event on the image as the form's matching event, but only after
    ''' ShowFullScreen has set a Screen.
    ''' </summary>
    Public Class RemoteControlAccessibilityState
        Inherits StateBase

        Public Overrides Sub MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Me.mParentControl.Screen Is Nothing Then
                Exit Sub
            End If
            Me.mParentControl.FireMouseDown(sender, e)
        End Sub

        Public Overrides Sub MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Me.mParentControl.Screen Is Nothing Then
                Exit Sub
            End If
            Me.mParentControl.FireMouseMove(sender, e)
        End Sub

        Public Overrides Sub MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
            If Me.mParentControl.Screen Is Nothing Then
                Exit Sub
            End If
            Me.mParentControl.FireMouseUp(sender, e)
        End Sub

        Public Sub New(ByVal parentControl As frmFullScreenAirMirrorControl)
            MyBase.New(parentControl)
        End Sub


    End Class

#End Region


#End Region


End Class
