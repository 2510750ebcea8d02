' A small prompt window that sizes and places itself for a given PromptMessageState and raises
' ClickPromptMessage when it is clicked. The chosen state lives in one field, which two properties
' and the SetPromptMessage overloads all read or write. The state-based overload places the window
' in one of two ways, depending on whether FrmMain.rdoHide is checked: against the right edge of
' the screen under the main form, or against the main form's right edge. SetInterface fills the
' message text fields with English and Chinese texts through ToStringEx.
Imports System.Drawing.Drawing2D
Public Class frmPromptMessage
#Region "PromptMessageState"
    Public Event ClickPromptMessage As EventHandler
    ''' <summary>
    ''' The single store for the current state, shared by State, PromptMessageState and every
    ''' SetPromptMessage overload, so a change through any one of them shows in the others.
    ''' </summary>
    Private mState As PromptMessageState
#End Region

#Region "Message"
    ''' <summary>
    ''' A read-only view of the same field that PromptMessageState reads and writes.
    ''' </summary>
    Public ReadOnly Property State() As PromptMessageState
        Get
            Return mState
        End Get
    End Property
    Public Property PromptMessageState As PromptMessageState
        Get
            Return mState
        End Get
        Set(value As PromptMessageState)
            mState = value
        End Set
    End Property

    ''' <summary>
    ''' Centres the prompt on pn, the middle of the full-screen picture; sz is that window's size.
    ''' </summary>
    Public Sub SetLocationOfFullScreen(ByVal sz As Size, ByVal pn As Point)
        ' Subtracting half the window's own size from pn gives the top-left corner that puts the
        ' window's centre on pn. For example, a 400x68 window with pn (960,540) lands at
        ' (760,506). The size argument sz is not used here, and the window keeps its current size.
        SetPromptMessage(Me.Size, pn - New Size(Me.Width \ 2, Me.Height \ 2))
    End Sub
    Private mIngPrintScreen As String
    Private mSuccessPrintScreen As String
    Private mSuccessPrintScreenToClip As String
    Private mFailurePrintScreen As String

    Private mIngSwitchOtherIme As String
    Private mSuccessSwitchOtherIme As String
    Private mFailureSwitchOtherIme As String

    Private mIngSwitchAirIme As String
    Private mSuccessSwitchAirIme As String
    Private mFailureSwitchAirIme As String

    Private mStartVideo As String
    Private mStopVideo As String
    Private mSuccessVideo As String
    Private mFailureVideo As String
    Private mSwitchingCamera As String
    Private mProcessing As String
    Private mSwitchingDefinition As String

    Private mFailedToFlashOn As String

    Private mUpdate As String
    Private mNeedRestart As String

    Private mRemoteMicrophoneDenied As String
    Private mAudioFailed As String
    Private mAudioPermissionDenied As String

    Private mAccessbilityDisabled As String
    Private mAccessbilityNotStarted As String
    Private mAccessbilityNotInstall As String
    Private mNeedAndroidO As String

#End Region

#Region "SetPromptMessage"
    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        DrawWindow()
    End Sub

    Private Sub SetInterface()
        ' Each text comes from ToStringEx, given the English text, an empty string and the Chinese
        ' text. The same pattern is repeated for every message field below.
        mIngPrintScreen = ToStringEx("Taking screenshot...", String.Empty, "剪切中...")
        mSuccessPrintScreen = ToStringEx("Saved to desktop.", String.Empty, "已保存到桌面.")
        mSuccessPrintScreenToClip = ToStringEx("Saved to device clipboard.", String.Empty, "已保存到设备剪贴板.")
        mFailurePrintScreen = ToStringEx("Failed to save.", String.Empty, "保存失败.")

        mIngSwitchOtherIme = ToStringEx("Switching to other input method...", String.Empty, "正在切换到其它输入法...")
        mSuccessSwitchOtherIme = ToStringEx("Switched successfully.", String.Empty, "切换成功.")
        mFailureSwitchOtherIme = ToStringEx("Failed to switch.", String.Empty, "切换失败.")

        mIngSwitchAirIme = ToStringEx("Switching to AirDroid input method...", String.Empty, "正在切换到AirDroid输入法...")
        mSuccessSwitchAirIme = ToStringEx("Switched successfully.", String.Empty, "切换成功.")
        mFailureSwitchAirIme = ToStringEx("Failed to switch.", String.Empty, "切换失败.")

        mStartVideo = ToStringEx("Starting screencast...", String.Empty, "正在开启直播...")
        mStopVideo = ToStringEx("Stopping screencast...", String.Empty, "正在关闭直播...")
        mSuccessVideo = ToStringEx("Saved to desktop.", String.Empty, "已保存到桌面.")
        mFailureVideo = ToStringEx("Failed to save.", String.Empty, "保存失败.")
        mSwitchingCamera = ToStringEx("Switching camera...", String.Empty, "正在切换摄像头...")
        mProcessing = ToStringEx("Processing...", String.Empty, "正在处理...")
        mSwitchingDefinition = ToStringEx("Switching resolution...", String.Empty, "正在切换分辨率...")
        mFailedToFlashOn = ToStringEx("Flashlight unavailable", String.Empty, "闪光灯不可用")

        mUpdate = ToStringEx("New version available, click to update", String.Empty, "最新版本可用, 请单击更新")
        mNeedRestart = ToStringEx("Please restart your device for changes go into effect", String.Empty, "请重启手机生效更改")

        mRemoteMicrophoneDenied = ToStringEx("Notice : Microphone permission denied", String.Empty, "提醒 : 麦克风权限被拒绝")
        mAudioFailed = ToStringEx("Microphone is in use by another app.", String.Empty, "麦克风被其他应用所占用.")
        mAudioPermissionDenied = ToStringEx("Please grant AirDroid microphone permission then try again.", String.Empty, "请授权AirDroid麦克风权限,后重新操作")

        mAccessbilityDisabled = ToStringEx("Accessibility is disabled.", String.Empty, "无障碍功能已关闭.")
        mAccessbilityNotStarted = ToStringEx("AirDroid Auxiliary Service is not running.", String.Empty, "AirDroid辅助服务未启动.")
        mAccessbilityNotInstall = ToStringEx("AirDroid Auxiliary Service is not installed.", String.Empty, "AirDroid辅助服务未安装.")

        mNeedAndroidO = ToStringEx("Please upgrade to Android 8.0 or above to use this feature.", String.Empty, "请升级到安卓8.0以上系统</br>启用此功能.")
    End Sub

    ''' <summary>
    ''' The bottom bound uses the base height 68, taken before any per-state resize, so a later
    ''' height increase does not move the top edge.
    ''' </summary>
    Public Sub SetPromptMessage(ByVal pmsState As PromptMessageState)

        ' The state is stored first, so it is set even when no Select Case branch below matches. A
        ' state that matches no branch also leaves the window's previous size unchanged.
        mState = pmsState
        Dim intWidth As Integer = 400
        Dim intHeight As Integer = 68

        Dim selectedScreen As Screen = Screen.FromPoint(FrmMain.DesktopLocation)

        ' The top edge sits one base height above the screen bottom. For a 1080-pixel-high screen
        ' starting at 0, that is 1080 - 68 = 1012.
        Dim boundBottom As Integer = selectedScreen.Bounds.Bottom - intHeight

        ' The Screen was chosen from the main form's location, so with several monitors the prompt
        ' appears on the monitor holding that form's corner.
        If FrmMain.rdoHide.Checked Then
            Select Case pmsState
                Case PromptMessageState.PS_LeftMessage, PromptMessageState.PS_PrintScreen, PromptMessageState.PS_SwitchIme, PromptMessageState.PS_NoticePrintScreen, PromptMessageState.PS_SwitchAirdroidTip, PromptMessageState.PS_CameraAccessDenied, PromptMessageState.PS_SBR_CameraError
                    Me.Size = New Size(80, intHeight)
                Case PromptMessageState.PS_SBI_CameraSuccess0, PromptMessageState.PS_SBI_CameraSuccess1
                    Me.Size = New Size(100, intHeight)
                Case PromptMessageState.PS_SB_NeedUpdate
                    Me.Size = New Size(80, intHeight)
                Case PromptMessageState.PS_NeedRestart
                    Me.Size = New Size(80, intHeight + 20)
            End Select
            ' Right-aligning to the screen uses the width just set. An 80-wide prompt on a screen
            ' whose right edge is 1920 gets X = 1840.
            Me.Location = New Point(selectedScreen.Bounds.Right - Me.Width, boundBottom)
        Else
            Select Case pmsState
                Case PromptMessageState.PS_LeftMessage, PromptMessageState.PS_PrintScreen, PromptMessageState.PS_SwitchIme, PromptMessageState.PS_NoticePrintScreen, PromptMessageState.PS_SwitchAirdroidTip
                    Me.Size = New Size(intWidth, intHeight)
                Case PromptMessageState.PS_SBR_CameraError, PromptMessageState.PS_SBI_CameraSuccess0, PromptMessageState.PS_SBI_CameraSuccess1, PromptMessageState.PS_CameraAccessDenied
                    Me.Size = New Size(100, intHeight)
                Case PromptMessageState.PS_SB_NeedUpdate
                    ' This taller height is set after boundBottom was taken, so it changes only
                    ' the size, not the top edge.
                    intHeight += 20
                    Me.Size = New Size(intWidth, intHeight)
                Case PromptMessageState.PS_NeedRestart
                    Me.Size = New Size(intWidth, intHeight + 30)
            End Select

            ' The X position uses the fixed 400 rather than Me.Width, so every state in this
            ' branch starts 400 pixels left of the main form's right edge. A form at X=100 with
            ' width 900 places the prompt at X=600.
            Me.Location = New Point(FrmMain.DesktopLocation.X + FrmMain.Width - intWidth, boundBottom)
        End If

    End Sub


    ''' <summary>
    ''' Sets size and position directly, with no screen or main-form logic, and leaves the stored
    ''' state unchanged.
    ''' </summary>
    Public Sub SetPromptMessage(ByVal sz As Size, ByVal pn As Point)
        Me.Size = sz
        Me.Location = pn
    End Sub
    ''' <summary>
    ''' Applies the explicit size and position first, then records the state, without any of the
    ''' state-based sizing of the other overload.
    ''' </summary>
    Public Sub SetPromptMessage(ByVal sz As Size, ByVal pn As Point, ByVal pmsState As PromptMessageState)
        Me.SetPromptMessage(sz, pn)
        Me.mState = pmsState
    End Sub

#End Region

#Region "DrawWindow"

    Private Sub DrawWindow()
        ' Double buffering together with painting only in WM_PAINT reduces flicker when the window
        ' is drawn.
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        ' Hidden from the taskbar and raised to the front so it behaves as an overlay, not as a
        ' separate application window.
        Me.ShowInTaskbar = False
        Me.BringToFront()
    End Sub

#End Region

#Region "Window Operation"

    Private Sub frmPromptMessage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        ' Any mouse button raises the event, with the form as sender and no event data. Handlers
        ' can read State to tell which prompt was clicked.
        RaiseEvent ClickPromptMessage(Me, EventArgs.Empty)
    End Sub

    Private Sub frmPromptMessage_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        ' The hand cursor set here signals that the prompt can be clicked, matching the MouseDown
        ' handler above.
        Cursor = Cursors.Hand
    End Sub

#End Region
End Class
