''' <summary>
''' Upload targets numbered 1 to 4, so 0, the default, matches no member.
''' </summary>
Public Enum MediaUploadType
    MyMusic = 1
    MyRingtone = 2
    MyNotify = 3
    MyAlarm = 4
End Enum
