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

    ''' <summary>The value kept under the name; Nothing when none was saved.</summary>
    Public Shared Function GetSettings(ByVal name As ConfigNames) As String
        SyncLock mSettings
            Dim strValue As String = Nothing
            mSettings.TryGetValue(name, strValue)
            Return strValue
        End SyncLock
    End Function

End Class
