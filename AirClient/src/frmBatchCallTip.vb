' Tip form that hides rather than closes, stopping its global mouse hook on the first mouse event
' it receives while hidden.
Imports quameVik.Components
Imports quameVik.Android

Public Class frmBatchCallTip
    Private mMouseHook As AirMouseHook

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub

    Private Sub OnGlobalMouseEvent(ByVal sender As Object, ByVal e As MouseEventWithAction)
        If Not Visible Then
            mMouseHook.Stop()
        End If
    End Sub

    Private Sub frmBatchCallTip_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling the close keeps this instance alive, so it can be shown again.
        e.Cancel = True
        Visible = False
    End Sub
End Class
