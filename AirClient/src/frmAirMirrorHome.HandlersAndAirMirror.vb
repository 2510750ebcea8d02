Imports AirDroid_CefSharp.WinForms
Imports quameVik.Common.File
Imports quameVik.Android
Imports quameVik.Components

Partial Public Class frmAirMirrorHome
    Inherits frmAirBase

    Private Sub Panel_DragEnter(sender As Object, e As DragEventArgs)
    End Sub

    Private Sub Panel_DragDrop(sender As Object, e As DragEventArgs)
    End Sub

    Private Sub picWeb_SizeChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnScreenShot_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub lblDeleteInfo_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)
    End Sub

    Private Sub btnCancelDelete_Resize(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnDeviceCanSendFileChange(sender As Object, e As AirEventArgs)
    End Sub

    Public Sub ToSystemNotify()
        ' This hands the work to the device list, which InitControls creates, so it can only run
        ' after InitControls.
        mDeviceControl.GoToSystemNotification()
    End Sub

    Private Sub OnCloseMainForm(sender As Object, e As EventArgs)
    End Sub

    ''' <summary>
    ''' The button opens the tool window for whichever phone is chosen at the moment of the click.
    ''' </summary>
    Private Sub btnAirMirror_Click(sender As Object, e As EventArgs) Handles btnAirMirror.Click
        ShowAirMirror()
    End Sub

    ''' <summary>The chosen phone's tool window, one a phone, made on first use; Nothing without a phone.</summary>
    Public Function ShowAirMirror() As frmAirTabControl
        ' Without a chosen phone there is nothing to open, so callers get Nothing back and must
        ' check for it before using the window.
        If mDev Is Nothing Then Return Nothing
        ' Windows are keyed by the phone's SerialNumber, so each serial gets at most one window.
        ' It is built with the current application and phone on first use and kept in mTabs for
        ' later calls.
        If Not mTabs.ContainsKey(mDev.SerialNumber) Then mTabs(mDev.SerialNumber) = New frmAirTabControl(mApplication, mDev)
        ' Show makes a hidden window visible again, and Activate brings it to the front, so
        ' clicking a second time raises the same window instead of opening another.
        mTabs(mDev.SerialNumber).Show()
        mTabs(mDev.SerialNumber).Activate()
        Return mTabs(mDev.SerialNumber)
    End Function

    Public Sub InputFocus()
    End Sub

    Private Sub btnSendClipBoard_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnGetClipboard_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnDeviceAppVersionChanged(sender As Object, e As AirEventArgs)
    End Sub

    Private Sub OnDeactivateGuide(sender As Object, e As EventArgs)
    End Sub

    Private Sub frmFileTransferWebPage_Activated(sender As Object, e As EventArgs)
    End Sub

    Private Sub tmrNoDevice_Tick(sender As Object, e As EventArgs)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub rtxtSMSMessage_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub OnAirMirrorConnectStatusChanged(sender As Object, e As AirEventArgs)
    End Sub

    Public Sub GotoUSB(device As AirDevice)
        ' A USB page is built again when none exists or the last one was disposed, so closing it
        ' does not stop it from being opened later. SwitchView then places mUSB into pnlLeft.
        If mUSB Is Nothing OrElse mUSB.IsDisposed Then mUSB = New frmUSBWeb(WebConfig.WEBSITE_BASE_PATH)
    End Sub

End Class
