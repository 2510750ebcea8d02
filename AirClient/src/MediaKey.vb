''' <summary>
''' Media library keys, local or on-device, with None last rather than 0.
''' </summary>
Public Enum MediaKey
    MusicLocal
    MusicDevice
    Video
    Podcast
    Ringtone
    RingtoneLocal
    EBook
    VoiceMemo
    Temp
    None
End Enum
