Imports quameVik.Android

''' <summary>
''' The drop-down list of the signed-in account's phones under a device select button; a click on
''' a phone raises OnDeviceSelectedChange with that phone.
''' </summary>
Public Class frmDevices
    Public Event OnDeviceSelectedChange As EventHandler(Of AirEventArgs)

    Private mSock As AirSocket

    Public Sub New(sock As AirSocket)
        InitializeComponent()
        mSock = sock
    End Sub

    ''' <summary>
    ''' Shows the phones under the button.
    ''' </summary>
    Public Sub Append(btn As Control)
        pnlDevices.Controls.Clear()
        For Each dev As AirDevice In mSock.DeviceController.GetDevices()
            Dim d As AirDevice = dev
            Dim btnDev As New Button With {.Text = dev.Name, .Width = Me.Width - 8, .Height = 30, .Tag = dev}
            AddHandler btnDev.Click, Sub()
                                         Me.Hide()
                                         RaiseEvent OnDeviceSelectedChange(Me, New AirEventArgs(d))
                                     End Sub
            pnlDevices.Controls.Add(btnDev)
        Next
        Me.Height = Math.Max(pnlDevices.Controls.Count, 1) * 36
        Me.Location = btn.PointToScreen(New Point(0, btn.Height))
        Me.Show(btn.FindForm())
    End Sub

    ''' <summary>
    ''' Shows the menu of all the phones under the button.
    ''' </summary>
    Public Shared Sub Append(cms As ContextMenuStrip, btn As Control)
        If cms IsNot Nothing Then cms.Show(btn, New Point(0, btn.Height))
    End Sub

    Protected Overrides Sub OnDeactivate(e As EventArgs)
        MyBase.OnDeactivate(e)
        Me.Hide()
    End Sub
End Class
