''' <summary>When the full-screen mirror shows the paid-remote-control exit hint.</summary>
Public Enum RemoteControlMode
    None
    OnTime
    Always
End Enum
