''' <summary>
''' Close, Path and Size are 0 to 2, and Prev and Next reuse the values of Path and Size. The
''' members from RotateRight onward are single bits up to Screenshot = 8192.
''' </summary>
Public Enum ToolBarButtonType
    Close
    Path

    Size
    [Prev] = 1
    [Next] = 2
    RotateRight = 4
    RotateLeft = 8
    Delete = 16
    SuitSize = 32
    RealSize = 64
    Edit = 128
    ZoomIn = 256
    ZoomOut = 512

    WeiBo = 1024
    Main = 2048
    WeiBo2 = 4096
    Screenshot = 8192
    Light = 16834
End Enum
