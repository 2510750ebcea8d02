''' <summary>
''' The signed-in session as web pages see it.
''' </summary>
Public Class AuthenticationManager

    ''' <summary>
    ''' The token a page passes back to the server for the signed-in account: the account's ID
    ''' (the sign-in answer carries no other); empty when no one is signed in.
    ''' </summary>
    Public Shared Function GetAccessToken() As String
        Dim sock As AirSocket = DesktopCachedData.Instance.AirSocket
        If sock Is Nothing OrElse sock.User Is Nothing Then Return String.Empty
        Return sock.User.ID
    End Function

End Class
