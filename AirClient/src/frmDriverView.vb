''' <summary>
''' Driver window pages for downloading, installing, their failures, and progress.
''' </summary>
Public Enum frmDriverView
    Downloading
    Install
    DownloadFailure
    InstallFailure
    Progress
End Enum
