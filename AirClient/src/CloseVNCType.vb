''' <summary>
''' How a VNC session closes: not at all, kept alive, or closed directly.
''' </summary>
Public Enum CloseVNCType
    None
    KeepAlive
    DirectClose
End Enum
