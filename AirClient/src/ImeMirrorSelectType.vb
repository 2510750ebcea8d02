''' <summary>
''' Which tool is chosen in a combined selector: none, input method or mirror.
''' </summary>
Public Enum ImeMirrorSelectType
    None
    AirIME
    AirMirror
End Enum
