''' <summary>
''' A system notice from the account server, as the system-notice window lists them. A friend request
''' names the asking friend (FriendId) and, once answered, the answer (Operation). A notice seen is "read" (State).
''' </summary>
Public Class AirServerNotify
    Public Property Id As String
    Public Property Title As String
    Public Property Text As String
    Public Property Time As Long
    Public Property FriendId As String
    Public Property Operation As String
    Public Property State As String
End Class
