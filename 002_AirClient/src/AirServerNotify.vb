''' <summary>
''' A system notice from the account server, as the system-notice window lists them.
''' </summary>
Public Class AirServerNotify
End Class
