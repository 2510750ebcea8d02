Imports System.Text.RegularExpressions

Partial Public Class CmdHelper

    ''' <summary>
    ''' Reads a command text of &lt;tag&gt;value&lt;/tag&gt; lines into a new T: each tag sets the
    ''' public field whose name is the tag without underscores (account_id → AccountID); values
    ''' that AppendCmdValue escaped are unescaped. Tags with no such field are skipped.
    ''' </summary>
    Public Shared Function GetInstanceFromString(Of T As New)(ByVal strValue As String) As T
        Dim obj As New T()
        For Each m As Match In Regex.Matches(If(strValue, ""), "<(\w+)>(.*?)</\1>", RegexOptions.Singleline)
            Dim field = GetType(T).GetFields().FirstOrDefault(Function(f) String.Equals(f.Name, m.Groups(1).Value.Replace("_", ""), StringComparison.OrdinalIgnoreCase))
            If field IsNot Nothing Then field.SetValue(obj, Net.WebUtility.HtmlDecode(m.Groups(2).Value))
        Next
        Return obj
    End Function

    ''' <summary>Each &lt;tag&gt; item of the command text, read as a T.</summary>
    Public Shared Function GetListInstanceFromString(Of T As New)(ByVal strValue As String, ByVal tag As String) As List(Of T)
        Return Regex.Matches(If(strValue, ""), "<" & tag & ">(.*?)</" & tag & ">", RegexOptions.Singleline).Cast(Of Match)() _
            .Select(Function(m) GetInstanceFromString(Of T)(Net.WebUtility.HtmlDecode(m.Groups(1).Value))).ToList()
    End Function

    Private Shared Sub WriteLog(ByVal strText As String)
        LoggingService.Error(strText)
    End Sub

End Class
