''' <summary>
''' The states run from None = 0 to PS_NeedRestart = 39, so they use only the bits below 64 and
''' leave ShowExit's bit free. For example, FailureVideo (14) Xor ShowExit gives 78, and Xor again
''' gives back 14. The same state can be recovered with And Not ShowExit.
''' </summary>
Public Enum PromptMessageState
    None
    IngPrintScreen
    SuccessPrintScreen
    SuccessPrintScreenToClip
    FailurePrintScreen
    IngSwitchOtherIme
    SuccessSwitchOtherIme
    FailureSwitchOtherIme
    IngSwitchAirIme
    SuccessSwitchAirIme
    FailureSwitchAirIme
    StartVideo
    StopVideo
    SuccessVideo
    FailureVideo
    SwitchingCamera
    FailedToFlashOn
    Processing
    SwitchingDefinition
    OperationFailed
    Update
    AccessibilityDisabled
    AccessibilityNotStarted
    AccessibilityNotInstalled
    NeedAndroidO
    NeedRestart
    RemoteMicrophoneDenied
    AudioFailed
    AudioPermissionDenied
    PS_LeftMessage
    PS_PrintScreen
    PS_SwitchIme
    PS_NoticePrintScreen
    PS_SwitchAirdroidTip
    PS_CameraAccessDenied
    PS_SBR_CameraError
    PS_SBI_CameraSuccess0
    PS_SBI_CameraSuccess1
    PS_SB_NeedUpdate
    PS_NeedRestart
    ' A flag above every state: Xor with it toggles the exit hint and keeps the state.
    ShowExit = &H40
End Enum
