''' <summary>
''' Values are explicit; 0 is None, the value of an unset state.
''' </summary>
Public Enum USBWebState
    NoDebug = -1
    NoDevice = 1
    ConnectFailed = -2
    Connecting = 2
    ConnectSuccess = 3
    InstallDriverFailed = -3
    InstallingDriver = 4

    NoAirDroidBiz = -4
    None = 0
    Unauthorized = 5
    Qrconnecting = 6
    Success = 7
End Enum
