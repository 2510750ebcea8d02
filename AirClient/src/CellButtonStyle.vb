''' <summary>
''' Most members are single bits from 1 to 131072, so they can be combined with Or and tested with
''' And. CrakedInfo = 3 equals Backup Or Uninstall, and Button = 40000 holds the bits of BackupLock,
''' Edit, FileNoExist, Paused and Reinstall.
''' </summary>
Public Enum CellButtonStyle
    None
    Backup = 1
    Uninstall = 2
    Cancel = 4
    Failed = 8
    OneButton = 16
    BackupFolder = 32
    Reinstall = 64
    Info = 128
    Ignore = 256
    Playing = 512
    Paused = 1024
    FileNoExist = 2048
    Edit = 4096
    Progress = 8192
    Document = 16384
    CrakedInfo = 3
    BackupLock = 32768
    BackupUnlock = 65536
    Button = 40000
    Remove = 131072
End Enum
