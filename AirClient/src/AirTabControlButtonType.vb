''' <summary>
''' Tab buttons the main tab control can show; None is 0, the default.
''' </summary>
Public Enum AirTabControlButtonType
    None
    Dailog
    AirCloud
    [Select]
    AirIME
    AirMirror
    FileManagment
    PhoneCall
    Mirror
    Office
End Enum
