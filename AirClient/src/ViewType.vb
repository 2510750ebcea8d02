''' <summary>
''' Where a viewed item comes from: Unknown is -1, and FromDevice is 0, the default.
''' </summary>
Public Enum ViewType
    Unknown = -1
    FromDevice
    FromPC
    FromWeb
    Screenshot
End Enum
