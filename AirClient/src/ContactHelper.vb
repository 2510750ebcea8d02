' Produces display and sort strings for contacts by taking a contact's display name and replacing
' each line feed, carriage return and tab character with the text StringHelper.StringToASC gives
' for it. The Sort and Show entry points, whether given a Contact or separate name parts, all
' funnel into GetFullName or GetContactName, so the sort and show variants return the same string.
' A Nothing contact yields an empty string before any of its properties is read.
Imports AirClient.Properties
Imports quameVik.CoreFoundation
Imports quameVik.Android

Public Class ContactHelper

    ''' <summary>
    ''' Gives the same result as GetShowContactName, since both pass cont.DisplayName through
    ''' GetContactName.
    ''' </summary>
    Public Shared Function GetSortContactName(ByVal cont As Contact) As String
        If cont Is Nothing Then Return String.Empty
        Return GetContactName(cont, cont.DisplayName)
    End Function
    Public Shared Function GetShowContactName(ByVal cont As Contact) As String

        If cont Is Nothing Then Return String.Empty

        Return GetContactName(cont, cont.DisplayName)

    End Function

    ''' <summary>
    ''' A Nothing or empty strName returns an empty
    ''' string. cont is not read.
    ''' </summary>
    Public Shared Function GetContactName(ByVal cont As Contact, ByVal strName As String) As String

        Dim i As Integer = 0

        ' If() turns a Nothing name into an empty string, so the loop below runs zero times
        ' instead of reading Length on Nothing.
        Dim strValue As String = If(strName, String.Empty)

        Dim strNewValue As String = String.Empty

        ' Walks one character at a time, copying every other character unchanged; for example "A"
        ' & vbTab & "B" becomes "A", then the StringToASC text for the tab, then "B", appended in
        ' that order.
        While i < strValue.Length

            Dim strCurrent As String = strValue.Substring(i, 1)

            If strCurrent = vbLf OrElse strCurrent = vbCr OrElse strCurrent = vbTab Then

                strNewValue += StringHelper.StringToASC(strCurrent)

            Else

                strNewValue += strCurrent

            End If

            i = i + 1

        End While

        Return strNewValue

    End Function

    Public Shared Function GetSortFullName(ByVal cont As Contact) As String

        If cont Is Nothing Then Return String.Empty

        ' Reads the first, last and middle name fields through the AirDriod kind constants and
        ' takes the current SurnameNameOrderInfo.OrderType, but GetFullName's result depends only
        ' on the display name.
        Return GetFullName(cont.GetString(AirDriod.CONST_KIND_FIRST_NAME), cont.GetString(AirDriod.CONST_KIND_LAST_NAME), cont.GetString(AirDriod.CONST_KIND_MIDDLE_NAME), cont.DisplayName, SurnameNameOrderInfo.OrderType)

    End Function

    Public Shared Function GetSortFullName(ByVal firstName As String,
                                       ByVal lastName As String,
                                       ByVal middlename As String,
                                       ByVal displayName As String) As String

        Return GetFullName(firstName, lastName, middlename, displayName, SurnameNameOrderInfo.OrderType)

    End Function

    Public Shared Function GetShowFullName(ByVal cont As Contact) As String

        If cont Is Nothing Then Return String.Empty

        Return GetFullName(cont.GetString(AirDriod.CONST_KIND_FIRST_NAME), cont.GetString(AirDriod.CONST_KIND_LAST_NAME), cont.GetString(AirDriod.CONST_KIND_MIDDLE_NAME), cont.DisplayName, SurnameNameOrderInfo.OrderType)
    End Function

    Public Shared Function GetShowFullName(ByVal firstName As String,
                                       ByVal lastName As String,
                                       ByVal middlename As String,
                                       ByVal displayName As String) As String

        Return GetFullName(firstName, lastName, middlename, displayName, SurnameNameOrderInfo.OrderType)
    End Function

    Private Shared Function GetFullName(ByVal firstName As String,
                                    ByVal lastName As String,
                                    ByVal middlename As String,
                                    ByVal displayName As String,
                                    ByVal type As SurnameNameOrderType) As String
        If firstName Is Nothing Then firstName = String.Empty
        If lastName Is Nothing Then lastName = String.Empty
        If middlename Is Nothing Then middlename = String.Empty
        ' Only the display name decides the result. A name containing "+" is returned as is, with
        ' any control characters kept, while any other name is cleaned by GetContactName. A
        ' Nothing or empty display name falls through to GetContactName with an empty string,
        ' which returns an empty string.
        If Not String.IsNullOrEmpty(displayName) Then

            If displayName.IndexOf("+") >= 0 Then

                Return displayName

            Else
                Return GetContactName(Nothing, displayName)

            End If

        End If
        Return GetContactName(Nothing, String.Empty)

    End Function


End Class
