' Shows a USB device driver's download or install progress, or one of two failure panels, and
' passes retry requests out through events. The constructor stores the device, creates a progress
' view object and enters the progress view. SwitchView shows exactly one panel and moves tlyMain
' onto a visible failure panel. The download-failure link raises RetryDownload and the
' install-retry button raises RetryInstall, both for the owner to handle.
Imports quameVik
Imports quameVik.Android
Public Class frmDriver
    '视图
    Private mView As frmDriverView
    Public Property View As frmDriverView
        Get
            Return mView
        End Get
        Set(ByVal Value As frmDriverView)
            mView = Value
        End Set
    End Property
    '进度条
    Private mProgress As Integer
    Public Property Progress As Integer
        Get
            Return mProgress
        End Get
        Set(ByVal Value As Integer)
            mProgress = Value
        End Set
    End Property
    Private mProgressView As frmDriverProgressView
    Public Property ProgressView As frmDriverProgressView
        Get
            Return mProgressView
        End Get
        Set(ByVal Value As frmDriverProgressView)
            mProgressView = Value
        End Set
    End Property

    Public Property Device As UsbDevice

    Public Sub New(ByVal dev As UsbDevice)
        InitializeComponent()
        Me.Device = dev
        Me.ProgressView = New frmDriverProgressView
        Me.SetInterface()
    End Sub

    Private Sub SetInterface()
        '设置模式
        Me.View = frmDriverView.Progress
        ' View is already Progress here, so SwitchView skips its assignment and only lays out the
        ' panels.
        Me.SwitchView(frmDriverView.Progress)
    End Sub
    Private Sub SwitchView(ByVal vView As frmDriverView)
        If Me.View <> vView Then
            Me.View = vView
        End If
        ' Each case shows one panel and hides the other two; a View value outside these three
        ' cases leaves visibility and layout unchanged.
        Select Case Me.View
            Case frmDriverView.Progress '正在下载中/正在安装中
                Me.pnlInstall.Visible = True
                Me.pnlInstallFailure.Visible = False
                Me.pnlDownloadFailure.Visible = False
                ' Assigning tlyMain its own location keeps it where it is in the progress view.
                Me.tlyMain.Location = Me.tlyMain.Location
            Case frmDriverView.DownloadFailure '下载失败
                Me.pnlDownloadFailure.Visible = True
                Me.pnlInstall.Visible = False
                Me.pnlInstallFailure.Visible = False
                Me.tlyMain.Location = Me.pnlDownloadFailure.Location
            Case frmDriverView.InstallFailure '安装失败
                Me.pnlInstallFailure.Visible = True
                Me.pnlInstall.Visible = False
                Me.pnlDownloadFailure.Visible = False
                Me.tlyMain.Location = Me.pnlInstallFailure.Location
        End Select

    End Sub

    Private Sub frmDriver_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub

    Private Sub lblDownloadFailureHint_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblDownloadFailureHint.LinkClicked
        ' Sender is Nothing here, while RetryInstall passes the form, so download-retry handlers
        ' cannot reach the form through sender.
        RaiseEvent RetryDownload(Nothing, e)
    End Sub

    Private Sub btnReplyInstall_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnReplyInstall.Click
        RaiseEvent RetryInstall(Me, e)
    End Sub
    Public Event RetryDownload As EventHandler
    Public Event RetryInstall As EventHandler
End Class
