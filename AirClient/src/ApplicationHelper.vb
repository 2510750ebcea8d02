''' <summary>
''' The state of the running client that pages read without a host at hand.
''' </summary>
Public Module ApplicationHelper
    ''' <summary>The signed-in account, Nothing before sign-in.</summary>
    Public ReadOnly Property CurrentUser As AirUser
        Get
            Return DesktopCachedData.Instance.AirSocket.User
        End Get
    End Property
End Module
