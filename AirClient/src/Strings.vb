Imports quameVik.CoreFoundation

''' <summary>
''' The call page's texts, from the language file.
''' </summary>
Public NotInheritable Class Strings

    ''' <summary>
    ''' Nothing is cached here: each read asks LanguageInterface afresh and returns whatever it
    ''' gives at that moment.
    ''' </summary>
    Public Shared ReadOnly Property PhoneCall As String
        Get
            ' The language keys are English phrases with spaces, not the property names.
            Return LanguageInterface.Instance().GetString("Phone Call")
        End Get
    End Property

    Public Shared ReadOnly Property Dial As String
        Get
            Return LanguageInterface.Instance().GetString("Dial")
        End Get
    End Property

    Public Shared ReadOnly Property BatchCall As String
        Get
            Return LanguageInterface.Instance().GetString("Batch Call")
        End Get
    End Property

    Public Shared ReadOnly Property CallHistory As String
        Get
            Return LanguageInterface.Instance().GetString("Call History")
        End Get
    End Property

End Class
