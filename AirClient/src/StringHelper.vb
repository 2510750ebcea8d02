' String utilities for truncating with an ellipsis, stripping or normalizing line breaks, joining
' character codes, taking text between two markers and marking a substring of a LinkLabel's text
' as a link. Each method stands alone and no state is shared.
Imports Android.Text.Util
Imports System.Drawing.Imaging

Public Class StringHelper
    Public Shared Function GetEllipsisString(ByVal strText As String, ByVal inMaxLenght As Integer) As String
        Dim str As String
        str = strText
        ' The cut is made first and the ellipsis added after, so "abcdef" with a maximum of 4
        ' becomes "abcd…", five characters.
        If (str.Length > inMaxLenght) Then
            str = String.Concat(str.Remove(inMaxLenght), "…")
        End If
        Return str
    End Function

    Public Shared Function ClearvbCrLf(ByVal strOld As String) As String
        Dim strNew As String
        strNew = strOld
        strNew = strNew.Replace(ChrW(13), "")
        strNew = strNew.Replace(ChrW(10), "")
        Return strNew
    End Function

    Public Shared Function StandardvbCrLf(ByVal strOld As String) As String
        Dim strNew As String
        strNew = strOld
        ' Dropping every CR before turning each LF into CRLF makes both "\r\n" and a lone "\n"
        ' come out as one CRLF, so "a\r\nb\nc" becomes "a\r\nb\r\nc".
        strNew = strNew.Replace(ChrW(13), "")
        strNew = strNew.Replace(ChrW(10), vbCrLf)
        Return strNew
    End Function

    ''' <summary>
    ''' The character codes of the string's characters, one after another: a tab gives "9".
    ''' </summary>
    Public Shared Function StringToASC(ByVal str As String) As String
        Return String.Concat(str.Select(Function(c) AscW(c).ToString()))
    End Function

    Public Shared Function GetNoLinksString(ByVal strLink As String) As String
        Dim links = MatchWebUrls(strLink)

        If links.Count > 0 Then

            For Each link In links
                Dim real_link As String = link.Item1

                Dim has_protocol As Boolean = (New System.Text.RegularExpressions.Regex("\w+:\/\/")).Match(real_link).Success

                If Not has_protocol Then
                    real_link = real_link.Insert(0, "http://")
                End If
            Next
        End If
        Return strLink
    End Function

    Public Shared Function GetMiddleString(ByVal strString As String, ByVal strStart As String, ByVal strEnd As String) As Object
        ' The end marker is searched only after the start marker, so "a[b]c" with "[" and "]"
        ' gives L1 = 2 and L2 = 3 and returns "b".
        Dim L1 As Integer = strString.IndexOf(strStart) + strStart.Length
        Dim L2 As Integer = strString.IndexOf(strEnd, L1)
        Return strString.Substring(L1, L2 - L1)
    End Function

    Public Shared Sub LinkLabelAddLinks(ByVal llLinkLabel As LinkLabel, ByVal strLink As String)
        ' The public overload always clears the label's existing links first.
        LinkLabelAddLinks(llLinkLabel, strLink, True)
    End Sub

    Private Shared Sub LinkLabelAddLinks(ByVal llLinkLabel As LinkLabel, ByVal strLink As String, ByVal blnClear As Boolean)
        Dim strText As String
        Dim intStart As Integer
        Dim intLength As Integer

        If blnClear Then
            llLinkLabel.Links.Clear()
        End If

        strText = llLinkLabel.Text

        ' Only the first occurrence in the label text is linked, and the link's data is the
        ' matched string itself.
        intStart = strText.IndexOf(strLink)
        intLength = strLink.Length

        llLinkLabel.Links.Add(intStart, intLength, strLink)
    End Sub
End Class
