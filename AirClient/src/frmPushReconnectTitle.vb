' Form with a reconnect link whose SwitchView hides the link in the Reconnecting view and changes
' nothing for NetworkDisconnected; the callback and link-click handlers have no body.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports quameVik.Device

Public Class frmPushReconnectTitle
 
    Private Enum ViewStyle
        Reconnecting
        NetworkDisconnected
    End Enum

    Private Sub SwitchView(view As ViewStyle)
        Select Case view
            Case ViewStyle.Reconnecting
                Me.lnkReconnect.Visible = False
            Case ViewStyle.NetworkDisconnected

        End Select
    End Sub





    ''' <summary>
    ''' InitializeComponent must run first so lnkReconnect exists before SwitchView touches it.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub


    Private Sub OnCallBack(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)

    End Sub
    Private Sub lnkReconnect_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkReconnect.LinkClicked
      
    End Sub
End Class
