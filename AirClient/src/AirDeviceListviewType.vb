''' <summary>
''' Device list sources: nearby devices or friends' devices, with Nearby as 0.
''' </summary>
Public Enum AirDeviceListviewType
    Nearby
    Friends
End Enum
