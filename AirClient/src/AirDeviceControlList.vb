''' <summary>
''' The side panels (AirDeviceControl) of the open pages.
''' </summary>
Public Class AirDeviceControlList
    Inherits List(Of AirDeviceControl)

    ''' <summary>Starts the count that each panel shows on its chosen phone at nought.</summary>
    Public Sub InitDevicesPictureManagementCount(strModelName As String)
        For Each ctl As AirDeviceControl In Me
            If ctl.DeviceInfo IsNot Nothing Then
                ctl.SetDeviceBadgeNumber(ctl.DeviceInfo, 0)
            End If
        Next
    End Sub
End Class
