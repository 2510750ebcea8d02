''' <summary>
''' Main action button modes, including Invisible, which hides the button.
''' </summary>
Public Enum MainButtonType
    SaveToPC
    DownloadToPC
    UploadToDevice
    ApplyToCover
    Invisible
End Enum
