' A window built around a UsbDevice: the constructor builds the designer controls, stores the
' device in Device, then runs SetInterface. It exposes three EventHandler events that callers can
' subscribe to, and it handles btnRetryConnect's Click.
Imports quameVik.Android
Imports Helper

Public Class frmUSBConnectFailGuide
    Private mHowAuthorization As frmUSBHowAuthorization
    Public Event OpenUSBDebug As EventHandler
    Public Event FeedBack As EventHandler
    Public Event RetryConnect As EventHandler

    Public Property Device As UsbDevice

    ''' <summary>
    ''' InitializeComponent runs first so the controls exist, and Device is assigned before
    ''' SetInterface so that step can read it.
    ''' </summary>
    Public Sub New(dev As UsbDevice)
        Me.InitializeComponent()
        Me.Device = dev
        Me.SetInterface()
    End Sub

    Private Sub SetInterface()

    End Sub

    Private Sub lblConnectFailureHint1_MouseMove(sender As Object, e As MouseEventArgs)


    End Sub

    Private Sub lblConnectFailureHint1_MouseLeave(sender As Object, e As EventArgs)

    End Sub

    Private Sub lblConnectFailureHint2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    Private Sub lblConnectFailureHint5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub

    ''' <summary>
    ''' The Handles clause wires this handler to the button's Click event automatically, with no
    ''' AddHandler call.
    ''' </summary>
    Private Sub btnRetryConnect_Click(sender As Object, e As EventArgs) Handles btnRetryConnect.Click

    End Sub

End Class
