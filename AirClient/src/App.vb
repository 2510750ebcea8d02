''' <summary>
''' The running program's shared parts, for controls that have no IApplication at hand.
''' </summary>
Partial Public NotInheritable Class App
    ''' <summary>The texts of the chosen language.</summary>
    Public Shared ReadOnly Property Language As LanguageInterface
        Get
            Return AirLanguageResources.GetInstance()
        End Get
    End Property
End Class
