''' <summary>
''' Device panel views for own devices, nearby devices and friends' devices.
''' </summary>
Public Enum AirDeviceControlState
    MyDevice
    Nearyby
    Friends
End Enum
