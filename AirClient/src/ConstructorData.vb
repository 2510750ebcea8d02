''' <summary>
''' What a window built without arguments for them takes: the running program and its language.
''' </summary>
Public NotInheritable Class ConstructorData
    Public Shared ReadOnly Property sApplication As IApplication
        Get
            Return FrmMain.GetInstance()
        End Get
    End Property

    Public Shared ReadOnly Property sLanguage As LanguageInterface
        Get
            Return LanguageInterface.Instance()
        End Get
    End Property
End Class
