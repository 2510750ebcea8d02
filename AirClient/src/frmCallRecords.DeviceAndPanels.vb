Partial Class frmCallRecords

    ''' <summary>
    ''' The body of the photo thread: loads the contact photos of every device.
    ''' </summary>
    Private Sub GetDevContactPhoto()
        For Each dev In mApp.DevMgr.GetDevices()
            LoadContact(dev)
        Next
    End Sub

    ''' <summary>The phone the page's host tells it of (the main window's, or the call history window's): its calls are shown.</summary>
    Public Overrides Sub SelecteDevice(device As AirDevice)
        MyBase.SelecteDevice(device)
        OnDeviceChanged(Me, New AirEventArgs() With {.Device = device})
    End Sub

    ''' <summary>
    ''' Starts loading the device's call log when its all-records grid holds none yet.
    ''' </summary>
    Private Sub RequestDeviceControl(dev As AirDevice)
        Dim dgv = GetDataGridViewByDev(dev, True)
        If dgv IsNot Nothing AndAlso dgv.Rows.Count = 0 Then
            StartGetCallLog(dev, 0, mPageCount)
        End If
    End Sub

    ''' <summary>
    ''' Shows the panel of the current view over the others; Nothing shows none.
    ''' </summary>
    Private Sub SetControlShow(pnlParent As Control, pnlControl As Control)
        For Each ctl In New Control() {pnlLoadingFail, pnlDeviceUpdate, pnlNoCallLog, pnlCallInfo, pnlDatagridview, mNotSupportedDevice, mNoDevice, pnlNoPermission}
            If ctl IsNot Nothing AndAlso ctl IsNot pnlControl AndAlso ctl.Parent IsNot pnlParent Then ctl.Visible = False
        Next
        If pnlControl Is Nothing Then Return
        pnlControl.Visible = True
        pnlControl.BringToFront()
    End Sub

End Class
