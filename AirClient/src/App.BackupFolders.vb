Partial Public NotInheritable Class App
    ''' <summary>The signed-in user's backup folders on this computer.</summary>
    Public Shared ReadOnly tempUser As New BackupUser

    ''' <summary>One folder a backup type, under the user's data folder.</summary>
    Public Class BackupUser
        Public ReadOnly Property FolderPhotoBackup As String = IO.Path.Combine(Folder.UserDataFolder, "Backup", "Photo")
        Public ReadOnly Property FolderVideoBackup As String = IO.Path.Combine(Folder.UserDataFolder, "Backup", "Video")
        Public ReadOnly Property FolderMusicBackup As String = IO.Path.Combine(Folder.UserDataFolder, "Backup", "Music")
        Public ReadOnly Property FolderAPPBackup As String = IO.Path.Combine(Folder.UserDataFolder, "Backup", "APP")
    End Class
End Class
