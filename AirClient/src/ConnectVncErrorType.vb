''' <summary>
''' Values count up from the last explicit one, so NoSupportVnc ends at 7 and ConnectDisconnect = 8
''' continues the run.
''' </summary>
Public Enum ConnectVncErrorType
    None = 0
    NoSupportDevice

    'iMirror
    AndroidMinNonsupport
    AndroidMaxNonsupport
    UpgradeAirDroid
    ConnectFailure
    ServerConnectFailure
    NoSupportVnc

    ''' <summary>
    ''' A member added just above this line would also get 8 and equal ConnectDisconnect.
    ''' </summary>
    ConnectDisconnect = 8
    FlowBeyond
    CurrentCocurrentLimit
    OtherCocurrentLimit
    OtherClientConnectToCurrentDevice
    UpgradePlugin
    NotRoot
    RemotePermissionDenied

    'NonSupport Go (Android 8.1) root=1 (no addOn)
    WillSupportAddon = 16
    RootDeny
    RootFailure
    StartAirMirrorTimeout
    StartAirMirrorTimeoutToNoRoot

    'Android P (>=28) (>=C35 version)
    'Kill prev, must skm_gone guard
    KillAirMirrorServiceFailure
    StartAirMirrorServiceFailure

    'Android R (>=30) (Web Socket 6.0 + VNC async code refact version)
    'Android 6.3 + VNC async code refact also need this fail dialog
    'Prev is no response and continue None case
    StartWebSocketAirMirrorFailed
    WebsocketNotRecvImage
    ScreenshotAuthFailed
    ScreenshotFailure

    'Android Camera
    CameraGuide
    ScreenshotNotRecvImage
    StartCameraFailed
    CameraPermissionDenied
    CameraUsedByOtherAccount
    AirMirrorUsedByOtherAccount

    AccessibilityAddonNeedInstall
    LockScreen

End Enum
