''' <summary>
''' Turns the AirMenu settings and lists of devices, friends and nearby devices into one text
''' command of "&lt;tag&gt;value&lt;/tag&gt;" lines, and reads lists back out of such text.
''' AirFriendEx and AirMenu each write their fields as tagged lines and rebuild themselves through
''' CmdHelper.GetInstanceFromString. ToCmd writes the menu first and then wraps each item's own text
''' in a device_item, friend_item or nearby_item tag. GetListDevice, GetListFriend and GetListNearby
''' read items back by those same tag names, so the tag strings in both places must stay in step.
''' CmdHelper also holds a string hash, query-string parameter lookup and exception logging, and
''' RegistryHelper picks the PC save folders from the settings.
''' </summary>
Public Class AirFriendEx
    Public AccountID As String
    Public NickName As String
    Public Icon As String

    ''' <summary>
    ''' Each field goes on its own line after a CRLF, so the text starts with a line break, and
    ''' values are appended unchanged.
    ''' </summary>
    Public Overrides Function ToString() As String
        Dim sb As New Text.StringBuilder
        sb.Append(vbCrLf).Append("<account_id>").Append(AccountID).Append("</account_id>")
        sb.Append(vbCrLf).Append("<nick_name>").Append(NickName).Append("</nick_name>")
        sb.Append(vbCrLf).Append("<icon>").Append(Icon).Append("</icon>")
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Reverses ToString by handing the text to the generic parser in CmdHelper.
    ''' </summary>
    Public Shared Function FromString(ByVal strValue As String) As AirFriendEx
        Return CmdHelper.GetInstanceFromString(Of AirFriendEx)(strValue)
    End Function
End Class

Public Class AirMenu

    Public ExePath As String
    Public SendViaAirDroid As String
    Public Friends As String
    Public Neibour As String


    Public Overrides Function ToString() As String
        Dim sb As New Text.StringBuilder
        ' Unlike AirFriendEx, every value here passes through AppendCmdValue before its closing
        ' tag.
        sb.Append(vbCrLf).Append("<exe_path>").AppendCmdValue(ExePath).Append("</exe_path>")
        sb.Append(vbCrLf).Append("<send_via_airdroid>").AppendCmdValue(SendViaAirDroid).Append("</send_via_airdroid>")
        sb.Append(vbCrLf).Append("<friends>").AppendCmdValue(Friends).Append("</friends>")
        sb.Append(vbCrLf).Append("<neibour>").AppendCmdValue(Neibour).Append("</neibour>")
        Return sb.ToString()
    End Function

    Public Shared Function FromString(ByVal strValue As String) As AirMenu
        Return CmdHelper.GetInstanceFromString(Of AirMenu)(strValue)
    End Function

End Class
Partial Public Class CmdHelper

    Private Shared mLocker As New Object

    ''' <summary>
    ''' menu must not be Nothing because menu.ToString is called on it directly. A list that is
    ''' Nothing or empty adds no lines. The output order is menu fields, devices, friends, then
    ''' nearby devices.
    ''' </summary>
    Public Shared Function ToCmd(ByVal menu As AirMenu, ByVal listDevice As List(Of AirDeviceEx), ByVal listFriend As List(Of AirFriendEx), ByVal listNearby As List(Of AirDeviceEx)) As String
        Dim sb As New Text.StringBuilder
        sb.Append(menu.ToString)
        If Not listDevice Is Nothing Then
            For i As Integer = 0 To listDevice.Count - 1
                sb.Append(vbCrLf).Append("<device_item>").AppendCmdValue(listDevice.Item(i).ToString()).Append("</device_item>")
            Next
        End If
        If Not listFriend Is Nothing Then
            For i As Integer = 0 To listFriend.Count - 1
                sb.Append(vbCrLf).Append("<friend_item>").AppendCmdValue(listFriend.Item(i).ToString()).Append("</friend_item>")
            Next
        End If
        If Not listNearby Is Nothing Then
            For i As Integer = 0 To listNearby.Count - 1
                sb.Append(vbCrLf).Append("<nearby_item>").AppendCmdValue(listNearby.Item(i).ToString()).Append("</nearby_item>")
            Next
        End If
        Return sb.ToString()
    End Function



    ''' <summary>
    ''' The tag name here must match the one ToCmd wraps device items in, and the same holds for
    ''' GetListFriend and GetListNearby below.
    ''' </summary>
    Public Shared Function GetListDevice(ByVal strValue As String) As List(Of AirDeviceEx)
        Return CmdHelper.GetListInstanceFromString(Of AirDeviceEx)(strValue, "device_item")
    End Function

    Public Shared Function GetListFriend(ByVal strValue As String) As List(Of AirFriendEx)
        Return CmdHelper.GetListInstanceFromString(Of AirFriendEx)(strValue, "friend_item")
    End Function

    Public Shared Function GetListNearby(ByVal strValue As String) As List(Of AirDeviceEx)
        Return CmdHelper.GetListInstanceFromString(Of AirDeviceEx)(strValue, "nearby_item")
    End Function


    Public Shared Sub LogException(ByVal strText As String, ByVal funcTitle As String)
        ' The text is logged as "Exception(<funcTitle>):<strText>".
        WriteLog("Exception(" & funcTitle & "):" & strText)
    End Sub

    ''' <summary>
    ''' Builds a 32-bit hash and not a hex encoding. It starts at &amp;H1505, and for each character
    ''' it multiplies by 33 (shift by 5 plus itself), XORs in the character code and keeps the low
    ''' 32 bits. For "a": 5381*33 = 177573 = &amp;H2B5A5, and XOR 97 gives &amp;H2B5C4, so the
    ''' result is "2b5c4".
    ''' </summary>
    Public Shared Function ToHexString(ByVal strText As String) As String
        Dim intNum2 As UInteger = &H1505UI
        For Each chNow As Char In strText
            Dim hashValue As ULong = ((CULng(intNum2) << 5) + intNum2) Xor Convert.ToUInt32(chNow)
            intNum2 = CUInt(hashValue And &HFFFFFFFFUL)
        Next
        Return String.Format("{0:x}", intNum2)
    End Function

    Public Shared Function FromHexString(ByVal strText As String) As String
        Return ""
    End Function

    ''' <summary>
    ''' Returns Nothing when "key=" does not occur in url. Otherwise it uses "&amp;" as the
    ''' separator and does no URL decoding.
    ''' </summary>
    Public Shared Function GetParamValueFromQuery(ByVal key As String, ByVal url As String) As String
        Dim sepString As String = "&"
        Dim res As String = ""
        Dim isDecode As Boolean = False
        Dim idx As Integer = url.IndexOf(key + "=")
        If idx > -1 Then
            Return GetParamValueFromQuery(key, url, sepString, isDecode)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function GetParamValueFromQuery(ByVal key As String, ByVal url As String, ByVal strSeparator As String) As String
        Dim sepString As String = "&"
        Dim res As String = ""
        Dim isDecode As Boolean = False
        ' The separator is passed on as given; a Nothing or empty separator falls back to "&" in
        ' the overloads below.
        Return GetParamValueFromQuery(key, url, strSeparator, isDecode)
    End Function

    ''' <summary>
    ''' Returns Nothing if "key=" is absent. Otherwise it reads only up to the next separator.
    ''' </summary>
    Public Shared Function GetParamValueFromQuery(ByVal key As String, ByVal url As String, ByVal strSeparator As String, ByVal isDecode As Boolean) As String
        Dim sepString As String = "&"
        Dim res As String = ""
        Dim idx As Integer = url.IndexOf(key + "=")
        If idx > -1 Then
            Return GetParamValueFromQuery(key, url, If(String.IsNullOrEmpty(strSeparator), sepString, strSeparator), isDecode, False)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Unlike the other overloads, this one returns "" and not Nothing when "key=" is absent.
    ''' Example: key "b" in "a=1&amp;b=2&amp;c=3" gives idx 4 and idx2 7, so the value starts at
    ''' 4+1+1 = 6 with length 1, which gives "2". With isToEnd it gives "2&amp;c=3".
    ''' </summary>
    Public Shared Function GetParamValueFromQuery(ByVal key As String, ByVal url As String, ByVal strSeparator As String, ByVal isDecode As Boolean, ByVal isToEnd As Boolean) As String
        Dim res As String = ""
        Dim idx As Integer = url.IndexOf(key + "=")
        If idx > -1 Then
            ' The separator is searched from the key's position onward, so separators before the
            ' key are skipped.
            Dim idx2 As Integer = url.IndexOf(If(String.IsNullOrEmpty(strSeparator), "&", strSeparator), idx)
            If isToEnd Then
                res = url.Substring(idx + key.Length() + 1)
            Else
                ' With no separator after the key, the value runs to the end of url.
                res = If(idx2 > -1, url.Substring(idx + key.Length() + 1, idx2 - (idx + key.Length() + 1)), url.Substring(idx + key.Length() + 1))
            End If
        End If
        If isDecode Then
            res = System.Web.HttpUtility.UrlDecode(res)
        End If
        Return res
    End Function

End Class

Public Class RegistryHelper

    ''' <summary>The PC folder that files from phones are saved in: the settings' file path, else the program's folder in the user's documents.</summary>
    Public Shared ReadOnly Property PCDownloadPath As String
        Get
            Return If(String.IsNullOrEmpty(My.Settings.FilePath), Folder.DocumentFolderEx, My.Settings.FilePath)
        End Get
    End Property

    ''' <summary>The PC folder that pictures from phones (screenshots) are saved in: the settings' image path, else PCDownloadPath.</summary>
    Public Shared ReadOnly Property PCImagePath As String
        Get
            Return If(String.IsNullOrEmpty(My.Settings.ImagePath), PCDownloadPath, My.Settings.ImagePath)
        End Get
    End Property

    Public Shared Sub RefreshGroupMenu(ByVal reg As Microsoft.Win32.RegistryKey, ByVal strName As String, ByVal strIcon As String, ByVal strMUIVerb As String, ByVal strSubCommands As String)
    End Sub

    Public Shared Sub RefreshAloneMenu(ByVal reg As Microsoft.Win32.RegistryKey, ByVal strName As String, ByVal strIcon As String, ByVal strMUIVerb As String, ByVal strCommand As String)
    End Sub

    Public Shared Sub RefreshAloneMenu(ByVal reg As Microsoft.Win32.RegistryKey, ByVal strName As String, ByVal strIcon As String, ByVal strMUIVerb As String, ByVal strSubCommands As String, ByVal strCommand As String)
    End Sub

End Class
