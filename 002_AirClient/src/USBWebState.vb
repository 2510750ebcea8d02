''' <summary>
''' Values are explicit; 0 matches no member, so an unset state is none of these.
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
End Enum
