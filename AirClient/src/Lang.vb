Imports quameVik.CoreFoundation

''' <summary>
''' The texts of the chosen language by name, read through LanguageInterface (Language\&lt;name&gt;.ini).
''' </summary>
Public Class Lang
    ''' <summary>
    ''' One LangTexts instance shared by all callers; it holds no texts, because its properties look
    ''' each one up on every read.
    ''' </summary>
    Public Shared ReadOnly Property LangDict As New LangTexts

    Public Shared ReadOnly Property IM_TITLE As String
        Get
            ' Each read asks LanguageInterface again, so after a change of language the next read
            ' gives the new text; nothing is cached here.
            Return LanguageInterface.GetInstance().GetString("IM_TITLE")
        End Get
    End Property

    ''' <summary>
    ''' Like every property of Lang, the key passed to GetString is the property's own name.
    ''' </summary>
    Public Shared ReadOnly Property IM_TITLE_PYCC As String
        Get
            Return LanguageInterface.GetInstance().GetString("IM_TITLE_PYCC")
        End Get
    End Property

    ''' <summary>
    ''' Its properties are instance members, reached through Lang.LangDict.
    ''' </summary>
    Public Class LangTexts
        Public ReadOnly Property ClickToInstall_Bonjour As String
            Get
                ' Looked up by the key matching the property name, as are the other texts below.
                Return LanguageInterface.GetInstance().GetString("ClickToInstall_Bonjour")
            End Get
        End Property
        Public ReadOnly Property HowToFind_Bonjour As String
            Get
                Return LanguageInterface.GetInstance().GetString("HowToFind_Bonjour")
            End Get
        End Property
        Public ReadOnly Property DetectingNeighborServerCompatibility As String
            Get
                ' Read again on every access, like each text in LangTexts.
                Return LanguageInterface.GetInstance().GetString("DetectingNeighborServerCompatibility")
            End Get
        End Property
        Public ReadOnly Property WindowsNeighborNeedsNewVersion As String
            Get
                Return LanguageInterface.GetInstance().GetString("WindowsNeighborNeedsNewVersion")
            End Get
        End Property
        Public ReadOnly Property WindowsNeighborNeedsNewVersionSubInfo As String
            Get
                Return LanguageInterface.GetInstance().GetString("WindowsNeighborNeedsNewVersionSubInfo")
            End Get
        End Property
        Public ReadOnly Property AndroidNeighborNeedsNewVersion As String
            Get
                Return LanguageInterface.GetInstance().GetString("AndroidNeighborNeedsNewVersion")
            End Get
        End Property
        Public ReadOnly Property AndroidNeighborNeedsNewVersionSubInfo As String
            Get
                Return LanguageInterface.GetInstance().GetString("AndroidNeighborNeedsNewVersionSubInfo")
            End Get
        End Property
        Public ReadOnly Property LinkInstallBonjour As String
            Get
                ' The same lookup by name as the other LangTexts properties.
                Return LanguageInterface.GetInstance().GetString("LinkInstallBonjour")
            End Get
        End Property
    End Class
End Class
