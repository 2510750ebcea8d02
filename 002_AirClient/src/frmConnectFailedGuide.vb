''' <summary>
''' The page a module shows when the phone could not be reached.
''' </summary>
Public Class frmConnectFailedGuide
End Class
