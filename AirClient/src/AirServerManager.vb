''' <summary>
''' The signed-in account's server, as the pages reach it through gManager: its link and the friends it lists.
''' </summary>
Public Class AirServerManager

    Public ReadOnly Property AirServerCtl As AirSocket
        Get
            Return DesktopCachedData.Instance.AirSocket
        End Get
    End Property

    Public Function DoLoadFriendById(id As String) As AirFriend
        Return AirServerCtl.DoLoadFriendById(id)
    End Function
End Class
