''' <summary>
''' Plain holder for one call's details; properties accept any value unchecked.
''' </summary>
Public Class PhoneCallInfo
    Public Property Number As String
    Public Property ID As Long
    Public Property State As DialState
End Class
