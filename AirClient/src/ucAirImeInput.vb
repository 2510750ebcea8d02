' A WinForms user control that forwards keys typed in txtInput to the connected Android device and
' shows whether input is possible yet. The two-argument constructor picks the mode from the input
' control: if the phone's IME is in use, the text box is read-only and the hint is hidden. It then
' stores the control, subscribes to its mode and CanInput change events and to the shared socket
' callback. KeyPress sends each character to the device while CanInput holds, and CanInput changes
' toggle the connecting indicator. The socket callback only tracks whether automatic reconnection
' failed. Handlers that read mInputControl without a Nothing check rely on the two-argument
' constructor having stored it.
Imports System.Timers
Imports quameVik.Android
Imports quameVik.Components

Partial Public Class ucAirImeInput
#Region "Control"

    Private mSettingIme As frmSettingIme

    ''' <summary>
    ''' Set only by the two-argument constructor, and only when both of its arguments are
    ''' non-Nothing; otherwise it stays Nothing.
    ''' </summary>
    Private mInputControl As AirInputControl

    ''' <summary>The user asks to type through the phone's AirDroid IME, or to close the input.</summary>
    Public Event UseAirDroidIME As EventHandler
    Public Event CloseAirIme As EventHandler


    ''' <summary>
    ''' 不再顯示從設置
    ''' </summary>
    Public Property Setting As Boolean
        Get
            Return mAirImeSetting
        End Get
        Set(value As Boolean)
            mAirImeSetting = value
        End Set
    End Property

    Private mAirImeSetting As Boolean

    Private mIsDisconnected As Boolean

    ''' <summary>
    ''' 设备已在imeTXT input control中断开连接
    ''' </summary>
    ''' <remarks></remarks>
    Private Property IsDisconnected As Boolean
        Get
            Return mIsDisconnected
        End Get
        Set(value As Boolean)
            mIsDisconnected = value
        End Set
    End Property

    ''' <summary>
    ''' 没有打开输入时发生断开连接
    ''' </summary>
    ''' <remarks></remarks>
    Private mHasConnectStateChange As Boolean

    ''' <summary>
    ''' 自动重新连接失败
    ''' </summary>
    ''' <remarks></remarks>
    Private mIsAutoReconnectFailed As Boolean ''自动连接失败

    Private mIsManualConnect As Boolean

    Public Sub New()
        ' With both arguments Nothing, the other constructor returns right after
        ' InitializeComponent, so no handlers are attached.
        Me.New(Nothing, Nothing)
    End Sub

    Public Sub New(ByVal dev As AirDevice, ByVal con As AirInputControl)

        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
        If dev Is Nothing OrElse con Is Nothing Then
            Return
        End If
        If (con.UseAirDroidIme = True) Then
            btnHint.Visible = False
            txtInput.ReadOnly = True
        Else
            btnHint.Visible = True
            txtInput.ReadOnly = False
        End If

        mInputControl = con

        InitControl()
        ' This must follow the assignment of mInputControl above, since it attaches handlers to
        ' that control's events.
        InitInputControl()

        ' Subscribes to the shared socket's callback so that reconnect results can update
        ' mIsAutoReconnectFailed.
        AddHandler DesktopCachedData.Instance.AirSocket.CallBack, AddressOf AirSocket_CallBack
    End Sub

    ''' <summary>
    ''' 初始化安卓的输入法控件。
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitControl()
        HintForBetaUsers()
    End Sub

    Public Sub RefreshView()
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' The hint button asks to switch the phone to the AirDroid IME, which is still a beta.
    ''' </summary>
    Private Sub HintForBetaUsers()
        ' The button reuses lblOpenIme's caption, so changing that label's text changes the button
        ' too.
        btnHint.Text = lblOpenIme.Text
    End Sub

    Private Sub btnHint_Click(sender As Object, e As EventArgs) Handles btnHint.Click
        RaiseEvent UseAirDroidIME(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The "can't find the IME" link in its own colour, the hint as the IME is in use.</summary>
    Private Sub RefreshUseAirControls()
        lblNoFind.ForeColor = lblNoFind.LinkColor
        ' The hint is hidden when there is no input control, as after the parameterless
        ' constructor, and while the phone's IME is active.
        btnHint.Visible = mInputControl IsNot Nothing AndAlso Not mInputControl.UseAirDroidIme
    End Sub

    Private Sub RefreshHintLocation()

    End Sub

    Public Sub InputFocus()
        txtInput.Focus()
    End Sub

    Private mIsUsing As Boolean
    ''' <summary>
    ''' InputControl's events
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitInputControl()
        AddHandler mInputControl.UserAirInputChanged, AddressOf inputControl_UserAirInputChanged
        AddHandler mInputControl.CanInputChanged, AddressOf inputControl_CanInputChanged
    End Sub

    Private Sub inputControl_UserAirInputChanged(sender As Object, e As EventArgs)
        If (mInputControl.UseAirDroidIme) Then
            btnHint.Visible = False
            txtInput.ReadOnly = True
            ' Detaching before the placeholder is set stops that assignment, and any later edits,
            ' from reaching txtInput_TextChanged while the phone's IME is in use.
            RemoveHandler txtInput.TextChanged, AddressOf txtInput_TextChanged
            txtInput.Text = "AirDroid IME"
        Else
            btnHint.Visible = True
            txtInput.ReadOnly = False
            RemoveHandler txtInput.TextChanged, AddressOf txtInput_TextChanged
            ' Removing before adding leaves exactly one subscription, however often this branch
            ' runs.
            AddHandler txtInput.TextChanged, AddressOf txtInput_TextChanged
            txtInput.Text = ""
        End If
    End Sub

    Private Sub inputControl_CanInputChanged(sender As Object, e As EventArgs)
        ' Each CanInput change re-evaluates the connecting indicator and the focus.
        RefreshEnabled()
    End Sub

    Private mStartTime As DateTime
    Private mEndTime As DateTime

    Private tmrSendStat As Timers.Timer
    Private mStartID As String

    Private Sub RefreshStatCollection()
        tmrSendStat.Enabled = mInputControl.CanInput
        mStartID = Guid.NewGuid().ToString()
    End Sub

    ''' <summary>
    ''' To collect different event in defferent time points. 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e">The time data that defines the timing event.</param>
    ''' <remarks></remarks>
    Public Sub OnSendStat(ByVal sender As Object, ByVal e As ElapsedEventArgs)
        If (Not mInputControl.CanInput) Then
            Return
        End If
    End Sub

#End Region

#Region "Control Events"

    Private Sub btnRefreshNoConnected_Click(sender As Object, e As EventArgs)
        mIsManualConnect = True
    End Sub

#Region "TextBot Events"


    Private Sub txtInput_TextChanged(sender As Object, e As EventArgs) Handles txtInput.TextChanged
    End Sub

    Private Sub txtInput_KeyDown(sender As Object, e As KeyEventArgs) Handles txtInput.KeyDown
    End Sub


    Private Sub txtInput_KeyUp(sender As Object, e As KeyEventArgs) Handles txtInput.KeyUp
        If e.KeyCode = Keys.ControlKey Then
            Return
        End If

        If (e.KeyCode = Keys.Tab) Then
            Return
        End If

    End Sub

    Private Sub txtInput_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtInput.KeyPress
        ' When any check fails, the key is dropped without being sent. Because e.Handled is never
        ' set, the character still goes into the local text box either way.
        If mInputControl IsNot Nothing AndAlso mInputControl.CanInput AndAlso mInputControl.Device IsNot Nothing Then
            Try
                ' Each key is sent as a "text" input carrying the character's UTF-16 code from
                ' AscW; for example, 'A' sends 65 and Enter sends 13.
                mInputControl.Device.SendInput("text", 0, 0, AscW(e.KeyChar))
            Catch ex As InvalidOperationException ' the phone out of reach (a WebException is one) or taken off the account: the key is not sent
            End Try
        End If

    End Sub

    Private Sub txtInput_LostFocus(sender As Object, e As EventArgs) Handles txtInput.LostFocus


    End Sub

    Private Sub mEmoji_EmojiSelected(sender As Object, e As AirEventArgs(Of String))
        If (mInputControl Is Nothing) Then
            Return
        End If

        If (Not mInputControl.CanInput) Then
            Return
        End If


    End Sub


#End Region

#End Region
#Region "Events"

    Private Sub lblNoFind_MouseMove(sender As Object, e As MouseEventArgs)
        Dim link As LinkLabel = sender
        ' This hover colour lasts until MouseLeave restores the link colour.
        link.ForeColor = AirColors.C30B252


    End Sub

    Private Sub lblNoFind_MouseLeave(sender As Object, e As EventArgs)
        ' RefreshUseAirControls resets the colour to LinkColor and also re-evaluates the hint's
        ' visibility.
        RefreshUseAirControls()

    End Sub

    Private Sub AirSocket_CallBack(sender As Object, e As AirEventArgs)

        Select Case e.EventType

            ' The flag stays set until a later successful device-list update clears it.
            Case AirEvent.AUTO_CONNECT_FAILED
                mIsAutoReconnectFailed = True
            Case AirEvent.UPDATE_DEVICES_SUCCESS
                mIsAutoReconnectFailed = False
        End Select

    End Sub

    Private Sub mInputControl_UseAirDroidImeResult(sender As Object, e As EventArgs)


    End Sub

    Private Sub RefreshEnabled()
        If (mInputControl IsNot Nothing) Then
            ' "Connecting now..." stands only until the phone answers.
            lblConnecting.Visible = Not mInputControl.CanInput
            ' The spinner image follows the label, so both show or hide together.
            picConnecting.Visible = lblConnecting.Visible
            If (mInputControl.CanInput) Then


                ' Focus moves to the text box once the phone can take input, so typing goes
                ' straight there.
                txtInput.Focus()

            End If
        End If


    End Sub


#End Region

End Class
