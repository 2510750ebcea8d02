''' <summary>
''' The page a module shows when the phone could not be reached. The pages only declare it; nothing
''' creates it yet.
''' </summary>
Public Class frmConnectFailedGuide
    Inherits Form
End Class
