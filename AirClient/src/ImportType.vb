''' <summary>
''' Media kinds that can be imported to a phone; None is 0.
''' </summary>
Public Enum ImportType
    None
    Music
    Ringtone
    WallPaper
    Alarm
    Notification
End Enum
