Partial Public Class TransparencyForm

    ''' <summary>
    ''' The text for the chosen language: Simplified Chinese, Traditional Chinese (else the
    ''' simplified one), or English for any other language.
    ''' </summary>
    Protected Shared Function ToStringEx(strEnglish As String, strTraditional As String, strSimplified As String) As String
        Select Case LanguageInterface.GetInstance().InternationalLanguage
            Case "zh-cn"
                Return strSimplified
            Case "zh-tw", "zh-hk"
                Return If(String.IsNullOrEmpty(strTraditional), strSimplified, strTraditional)
            Case Else
                Return strEnglish
        End Select
    End Function
End Class
