Imports System.Text.RegularExpressions

Public Class UiUtil

    ''' <summary>
    ''' Turns html into the plain text a label shows: line breaks and paragraph ends become new
    ''' lines, other tags are dropped and entities such as &amp;amp; are decoded.
    ''' </summary>
    Public Shared Function formatText(ByVal strHtml As String) As String
        If String.IsNullOrEmpty(strHtml) Then Return strHtml
        Dim strText As String = Regex.Replace(strHtml, "<\s*/?\s*br\s*/?\s*>|<\s*/\s*p\s*>", vbCrLf, RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "<[^>]*>", String.Empty)
        Return System.Net.WebUtility.HtmlDecode(strText)
    End Function

End Class
