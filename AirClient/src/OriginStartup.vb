''' <summary>
''' The folders the program set up at its start.
''' </summary>
Public NotInheritable Class OriginStartup
    ''' <summary>The signed-in user's data folder (web cache and the like).</summary>
    Public Shared ReadOnly Property m_strAppDataOfUserPath As String
        Get
            Return Folder.UserDataFolder
        End Get
    End Property
End Class
