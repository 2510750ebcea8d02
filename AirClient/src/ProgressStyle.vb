''' <summary>
''' How a list cell shows its state: buttons, progress bars, text, failure, transfer or connecting,
''' with None as 0.
''' </summary>
Public Enum ProgressStyle
    None
    Button
    Progress
    DownloadProgress
    UnsureProgress
    Failed
    Text
    OneButton
    BackupFolder
    Reinstall
    FileTransfering
    FileTransfered
    AirDevice
    TransferFailed
    ConnectingDevice
    Waiting
End Enum
