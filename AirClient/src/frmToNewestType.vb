''' <summary>
''' Features that can prompt an update to the newest version; None is 0.
''' </summary>
Public Enum frmToNewestType
    None
    Clipboard
    AirIME
    AirCloud
    VideoBackup
End Enum
