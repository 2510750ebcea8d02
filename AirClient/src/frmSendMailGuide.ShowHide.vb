Partial Class frmSendMailGuide

    ''' <summary>Shows the guide unless Try now was chosen in this session.</summary>
    Public Sub ShowGuide()
        If SettingsManager.GetSettings(SettingsManager.ConfigNames.SessionNotShowSendMailGuideDialog) = "1" Then Return
        Me.Show()
    End Sub

    Public Sub HideGuide()
        Me.Hide()
    End Sub

End Class
