''' <summary>
''' The addresses the forms open, under the web site of the settings file (AirSetting.ini WebSiteUrl).
''' </summary>
Public NotInheritable Class Tong
    Public NotInheritable Class Methods
        Public NotInheritable Class Web
            Public Shared ReadOnly Property GuideAirMail As String
                Get
                    Return WebConfig.WEBSITE_BASE_PATH & "/guide/airmail"
                End Get
            End Property
        End Class
    End Class
End Class
