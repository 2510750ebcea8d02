''' <summary>
''' Shows a semi-transparent notice that the session was taken by another device or has ended, and
''' offers a choice to reconnect or to exit. The constructor stores the knockout type, builds the
''' controls, and then fills in the localized texts. Reconnecting opens a new login form and then
''' closes this one. Exiting closes the device connection, writing any failure to the error writer,
''' and then shuts the application down.
''' </summary>
Public Class frmKnockOut
    Inherits frmAirBase
    Public ReadOnly Property FormType() As AirKnockOutType
        Get
            Return mknockoutType
        End Get
    End Property
    Dim _ip As String = ""
    Dim _Writer As IO.TextWriter = Console.Error
    Private mknockoutType As AirKnockOutType

    Public Sub New(ByVal knockoutType As AirKnockOutType)
        ' InitializeComponent must run before SetInterface, because it uses the controls it creates;
        ' InitControls runs once, when the form loads (tbBaseGuiForm).
        mknockoutType = knockoutType
        InitializeComponent()
        SetInterface()
    End Sub

    ''' <summary>How see-through the window is, in percent (0: opaque).</summary>
    Public Property SkinTransparency As Integer
        Get
            ' Opacity runs from 0 to 1, so an Opacity of 0.75 gives (1 - 0.75) * 100 = 25.
            Return CInt((1 - Me.Opacity) * 100)
        End Get
        Set(value As Integer)
            ' This reverses the getter's mapping, so 25 gives (100 - 25) / 100 = 0.75. The /
            ' operator returns a Double, so the fraction is not truncated.
            Me.Opacity = (100 - value) / 100
        End Set
    End Property

#Region "初始化"

    ''' <summary>
    ''' 设置界面
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub SetInterface()
        ' _ip is added to the end of the localized message, after a space.
        Me.lnkMsg.Text = My.Resources.Str_KickedOutByOtherDevice + " " + _ip
        Me.btnOK.Text = My.Resources.Str_Reconnect
        Me.btnCancel.Text = My.Resources.Str_Exit
        Me.Text = ProductName
        ' This sets Opacity to 0.75.
        Me.SkinTransparency = 25
    End Sub

    ''' <summary>
    ''' 初始化控件
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitControls()
        AddHandler lnkMsg.LinkClicked, AddressOf Link1_LinkClicked
        AddHandler btnOK.Click, AddressOf Me.BackToLogin
        AddHandler btnCancel.Click, AddressOf Me.ExitApp
        AddHandler btnmini.Click, AddressOf Me.Btn_mini_Click
        ' The close button uses the same minimize handler as btnmini.
        AddHandler btnclose.Click, AddressOf Me.Btn_mini_Click

    End Sub

    ''' <summary>
    ''' 被其他设备登录或会话过期
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Link1_LinkClicked(ByVal c As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Clearing LinkVisited keeps the link looking unvisited after each click.
        c.LinkVisited = False
        Make.ShowMsg(Me, My.Resources.Str_InitiateChangeNetTypeEventHint _
                                , MsgBoxStyle.OkCancel)
    End Sub

    ''' <summary>
    ''' 重新登录
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BackToLogin(ByVal c As Object, ByVal e As EventArgs)
        Dim form As New AirClient.frmAirLogin()
        form.Show()
        ' The login form is shown before this form closes.
        Me.Close()
    End Sub

    ''' <summary>
    ''' 退出程序
    ''' </summary>
    ''' <param name="c"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ExitApp(ByVal c As Object, ByVal e As EventArgs)
        ' From this point on, FormType reports Text.
        Me.mknockoutType = AirKnockOutType.Text
        ' Closing the connection runs inside Util.TryDo, which is given _Writer, and _Writer
        ' starts out as standard error.
        Util.TryDo(Sub()
                           CurrentDevice.Connection.Close()
                       End Sub, _Writer)
        Utils.FClose()
        AppMain.Instance.Exit()
    End Sub

    Private Sub Btn_mini_Click(ByVal c As Object, ByVal e As EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub Key_Up(ByVal c As Object, ByVal e As KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                ' Pressing Enter does the same as the reconnect button.
                BackToLogin(c, e)
        End Select
    End Sub

    Private Sub Shown(ByVal c As Object, ByVal e As EventArgs)
        ' SessionOut stays as it is, and every other type becomes Kickout.
        If Me.FormType = AirKnockOutType.SessionOut Then
            Me.mknockoutType = AirKnockOutType.SessionOut
        Else
            Me.mknockoutType = AirKnockOutType.Kickout
        End If
    End Sub
#End Region
End Class
