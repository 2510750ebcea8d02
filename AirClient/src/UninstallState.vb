''' <summary>
''' Uninstall progress states from normal through waiting, running, success, failure, cancel and
''' completion.
''' </summary>
Public Enum UninstallState
    Normal
    Waiting
    UnInstalling
    UnInstallSucceed
    UnInstallUnSucceed
    CancelUnInstall
    UnInstallCompleted
End Enum
