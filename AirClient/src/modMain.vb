''' <summary>
''' The client's shared helpers: its own log and its current language.
''' </summary>
Public Module modMain

    ''' <summary>The client's own log: each line names where it comes from.</summary>
    Public Class innerLog
        Public Shared Sub Write(ByVal source As String, ByVal text As String)
            Logger.WriteLine(LogType.Info, source & ": " & text)
        End Sub
    End Class

    Public Function GetCurrentLanguage() As LanguageInterface
        Return LanguageInterface.Instance()
    End Function

    ''' <summary>The analytics report (a stand-in: no analytics server is had, nothing is sent).</summary>
    Public Sub SendLogToUmengServer(ByVal strScript As String)
    End Sub

End Module
