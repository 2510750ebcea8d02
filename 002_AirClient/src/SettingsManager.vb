''' <summary>
''' Settings kept for the running session, by name.
''' </summary>
Public Class SettingsManager

    Public Enum ConfigNames
        SessionNotShowSendMailGuideDialog
    End Enum

    Private Shared mSettings As New Dictionary(Of ConfigNames, String)

    Public Shared Sub SaveSettings(ByVal name As ConfigNames, ByVal strValue As String)
        SyncLock mSettings
            mSettings(name) = strValue
        End SyncLock
    End Sub

End Class
