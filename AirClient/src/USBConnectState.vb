''' <summary>
''' USB connection progress: waiting and connecting, then driver files, then download and install,
''' then device errors. Values follow declared order, with None as 0.
''' </summary>
Public Enum USBConnectState
    None

    WaitingForDevice
    Connecting
    NeedEnableUSBDebug

    FileIsNotExistStatus
    GainingDriverFiles
    StartedStatus

    Downloading
    DownloadFailed
    StartInstall
    InstallFailed
    Offline
    Unauthorized
    NoDevice
    Guide
    Failed
    ConnectFailed
End Enum
