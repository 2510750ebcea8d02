''' <summary>
''' The side panel as a page keeps it without an account: the device changes it reports.
''' </summary>
Partial Public Class AirDeviceControl
    Public Event OnDeviceAdd As EventHandler(Of AirEventArgs)
    Public Event OnDeviceRemove As EventHandler(Of AirEventArgs)
    Public Event OnConnectStateChanged As EventHandler(Of AirEventArgs)

    Sub New()
        InitNew(Nothing, "", False)
    End Sub
End Class
