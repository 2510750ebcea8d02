''' <summary>
''' A send that failed: the language keys of its title and message.
''' </summary>
Public Class AirIllegalResultInfo
    Public Property Title As String
    Public Property Message As String
End Class
