''' <summary>
''' None is 0 and the default. Values are implicit, so inserting a member renumbers every state
''' after it.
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
End Enum
