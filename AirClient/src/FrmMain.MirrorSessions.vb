Partial Public Class FrmMain

    ''' <summary>How the paid-remote-control exit hint shows in full screen; a free account has none.</summary>
    Public RemoteControlPayControl As RemoteControlMode = RemoteControlMode.None
    Public RemoteControlPayPrompt As String = ""
    Public DisplayExitWindowHint As Boolean = True
    ''' <summary>The session of an extra screen (AirModelKey.ExtraScreen) or a camera (VideoCam); Nothing while plain mirroring.</summary>
    Public DialogVirtualDisplayParams As MirrorSessionParams
    Public DialogCameraParams As MirrorSessionParams
    Public ForbidHandleRatio As Double = 1.0
    ''' <summary>Prompts go to the screen's corner when this is checked, else under the main window.</summary>
    Friend ReadOnly rdoHide As New RadioButton()

    ''' <summary>The mirroring buttons of the open sessions follow a change of the full-screen buttons.</summary>
    Public Sub RefreshFunctionButtons()
        Me.Invalidate(True)
    End Sub

    Public Class MirrorSessionParams
        Public AirModel As AirModelKey
        Public ForbidHandle As Boolean
    End Class
End Class
