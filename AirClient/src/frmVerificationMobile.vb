' Keeps one shared instance of a mouse-draggable form and lets the pointer move it. GetInstance
' builds the form on first use, or again after it is disposed. The OK and Cancel buttons set the
' DialogResult and hide the form, so the caller can read the result from the same instance. The
' link clears the stored token and ends the process. A real close clears the shared reference, so
' the next GetInstance call creates a fresh form.
Imports System.ComponentModel
Imports quameVik.Android
Imports quameVik.Resources
Imports quameVik.Components

Public Class frmVerificationMobile

    ''' <summary>
    ''' Lock object shared by all calls to GetInstance, so that two threads can't each create their
    ''' own form.
    ''' </summary>
    Private Shared locker As New Object

    Private Shared mInstance As frmVerificationMobile


    ''' <summary>
    ''' 处理自定义 Airmsg 信应
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub OnCallBack(sender As Object, e As quameVik.Android.AirEventArgs)
    End Sub


    ''' <summary>
    ''' 获取实例
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetInstance() As frmVerificationMobile
        SyncLock locker
            ' A disposed form can't be shown again, so it is replaced here. Otherwise the same
            ' form is returned, keeping its last DialogResult and position.
            If mInstance Is Nothing OrElse mInstance.IsDisposed Then
                mInstance = New frmVerificationMobile()
            End If
        End SyncLock
        Return mInstance
    End Function


    ''' <summary>
    ''' 设置自定义接口
    ''' </summary>
    Protected Overrides Sub SetInterface()

    End Sub

    Protected Overrides Sub InitControls()
        MyBase.InitControls()

        ' Drag handlers go on the form itself only, so a press on a child control does not start a
        ' drag.
        InitMouseMove(Me)

    End Sub

    ''' <summary>
    ''' 设置鼠标拖动事件
    ''' </summary>
    ''' <param name="conParan"></param>
    ''' <remarks></remarks>
    Private Sub InitMouseMove(conParan As Control)

        AddHandler conParan.MouseDown, New MouseEventHandler(AddressOf frmVerificationMobile_MouseDown)
        AddHandler conParan.MouseMove, New MouseEventHandler(AddressOf frmVerificationMobile_MouseMove)
        AddHandler conParan.MouseUp, New MouseEventHandler(AddressOf frmVerificationMobile_MouseUp)

    End Sub

    Private isMouseDown As Boolean
    ''' <summary>
    ''' Press point in form coordinates. Because the form moves with the pointer, later e.Location
    ''' values stay comparable to it.
    ''' </summary>
    Private mouseDownPoint As Point

    Private Sub frmVerificationMobile_MouseDown(sender As Object, e As MouseEventArgs)
        isMouseDown = True
        mouseDownPoint = e.Location
    End Sub

    Private Sub frmVerificationMobile_MouseMove(sender As Object, e As MouseEventArgs)
        If isMouseDown Then
            Dim x As Integer = e.X - mouseDownPoint.X
            Dim y As Integer = e.Y - mouseDownPoint.Y
            ' Moves the form by the pointer's shift from the press point inside the form;
            ' pressed at (20,10), a move to (30,15) shifts the form by (10,5).
            Me.Location = New Point(Me.Left + x, Me.Top + y)
        End If
    End Sub

    Private Sub frmVerificationMobile_MouseUp(sender As Object, e As MouseEventArgs)
        isMouseDown = False
    End Sub

    Private Sub lblOutLogin_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblOutLogin.LinkClicked
        ' Any error while clearing the token jumps past Environment.Exit, so the process keeps
        ' running and the sub simply returns.
        On Error GoTo err_Renamed
        quameVik.Core.AirHelp.ClearToken()
        Environment.Exit(0)
err_Renamed:

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        ' Hiding instead of closing keeps the instance alive, so GetInstance returns it with its
        ' DialogResult still readable.
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel reports No rather than Cancel, so callers must test for DialogResult.No.
        Me.DialogResult = DialogResult.No
        Me.Hide()
    End Sub


    ''' <summary>
    ''' 同步账号绑定手机短信验证
    ''' </summary>
    ''' <param name="isCheck"></param>
    Private Sub CheckVerification(ByVal isCheck As Boolean)
    End Sub

    ''' <summary>
    ''' 验证手机短信后操作
    ''' </summary>
    ''' <param name="isBind"></param>
    ''' <param name="isCheck"></param>
    Private Sub CheckBind(ByVal isBind As Boolean, ByVal isCheck As Boolean)

        If isBind Then

            Return

        End If


    End Sub

    Protected Overrides Sub OnClosing(ByVal e As CancelEventArgs)
        MyBase.OnClosing(e)
        ' Clearing the shared reference makes the next GetInstance call build a new form after a
        ' real close.
        mInstance = Nothing
    End Sub

End Class
