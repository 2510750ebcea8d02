''' <summary>
''' Remote-support pointer modes: forbidden, gesture, none, or drawing a shape, text or path.
''' </summary>
Public Enum RemoteSupportMouseType
    Forbid
    [Gesture]
    None
    Rectangle
    Circle
    Arrow
    Text
    Path
End Enum
