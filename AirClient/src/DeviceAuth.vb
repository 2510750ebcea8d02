''' <summary>
''' What the account may do on its phones: All only for a paid account, so a free one stays at None.
''' </summary>
Public Class DeviceAuth
    Public Enum Mode
        None
        All
    End Enum

    Public ReadOnly Property RightedMode As Mode = Mode.None
End Class
