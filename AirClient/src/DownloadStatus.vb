''' <summary>
''' Stages of a download and install, numbered 0 to 20 in declared order. Others is 0 and the
''' default, and the Judge and Hash members cover checks on whether the file already exists and
''' whether its hash matches.
''' </summary>
Public Enum DownloadStatus
    Others
    Waiting
    Downloading
    DownloadCancel
    DownloadSucceed
    DownloadFailed
    DownloadDeleted
    DownloadCombining
    CheckFamilyUnPass
    Installing
    Transfering
    InstallSucceed
    InstallUnSucceed
    FileNotExist
    Nomal
    ComputeUrl
    UrlError
    JudgeExistBefore
    JudgeExisted
    JudgeNotExist
    HashError
End Enum
