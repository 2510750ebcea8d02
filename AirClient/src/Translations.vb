''' <summary>
''' GetTranslation: a key's text in the chosen language (LanguageInterface).
''' </summary>
Public Module Translations
    Public Function GetTranslation(key As String) As String
        Return I18N.GetString(key)
    End Function
End Module
