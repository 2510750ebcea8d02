Imports quameVik.Android

Partial Public Class frmDeviceSelectButton
    ''' <summary>
    ''' Checked while the system notifications are picked rather than a phone.
    ''' </summary>
    Friend WithEvents cbSelect As New CheckBox
    ''' <summary>
    ''' The signed-in account's phones; InitControls fills it.
    ''' </summary>
    Friend ReadOnly lstDevice As New DeviceList(Me)

    ''' <summary>
    ''' Takes the link to the phones from the main window.
    ''' </summary>
    Sub New()
        Me.New(FrmMain.Instance)
    End Sub

    Friend Class DeviceList : Inherits ListBox
        Private ReadOnly mOwner As frmDeviceSelectButton

        Sub New(owner As frmDeviceSelectButton)
            mOwner = owner
            Me.DisplayMember = "Name"
        End Sub

        Public Sub InitControls()
            Me.Items.Clear()
            Me.Items.AddRange(mOwner.Sock.DeviceController.GetDevices().ToArray())
        End Sub
    End Class
End Class
