''' <summary>
''' The addresses of the web pages the client shows, from its settings file (AirSetting.ini).
''' </summary>
Public Module WebConfig
    Public ReadOnly Property WEBSITE_BASE_PATH As String
        Get
            Return AirSetting.WebSiteUrl
        End Get
    End Property
End Module
