''' <summary>
''' Explicit values run Screenshot 0, Definition 1, Video 2, Rotate 3, so Screenshot is the default.
''' </summary>
Public Enum ActionMenuType
    Rotate = 3
    Definition = 1
    Video = 2
    Screenshot = 0
End Enum
