''' <summary>
''' A notice of MessageManager: its text, how many seconds it shows, and whether it is about a file.
''' </summary>
Public Class AirMsgInfo
    Public Property ContainFile As Boolean
    Public Property TimeOut As Integer
    Public Property Text As String
End Class
