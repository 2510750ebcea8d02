''' <summary>
''' What the device list pages share across the program: the font of their lists, and the changes
''' to the signed-in account's phones (the device manager of DesktopCachedData's AirSocket).
''' </summary>
Public NotInheritable Class W

    Public Shared ReadOnly Property GlobalChineseFont As Font = New Font("Microsoft YaHei", 9.0!)

    Private Shared ReadOnly Property Devices As AirDeviceManager
        Get
            Return DesktopCachedData.Instance.AirSocket.DeviceController
        End Get
    End Property

    ''' <summary>A phone was added to the account.</summary>
    Public Shared Custom Event OnAirDeviceAdded As Action(Of AirDevice)
        AddHandler(value As Action(Of AirDevice))
            AddHandler Devices.OnAirDeviceAdded, value
        End AddHandler
        RemoveHandler(value As Action(Of AirDevice))
            RemoveHandler Devices.OnAirDeviceAdded, value
        End RemoveHandler
        RaiseEvent(dev As AirDevice)
        End RaiseEvent
    End Event

    ''' <summary>The account's phones were all taken away.</summary>
    Public Shared Custom Event OnClearDevice As Action
        AddHandler(value As Action)
            AddHandler Devices.OnClearDevice, value
        End AddHandler
        RemoveHandler(value As Action)
            RemoveHandler Devices.OnClearDevice, value
        End RemoveHandler
        RaiseEvent()
        End RaiseEvent
    End Event
End Class
