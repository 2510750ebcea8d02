''' <summary>
''' How the main window behaves: whether a page chooses a phone by itself.
''' </summary>
Public Class ApplicationStyle
    Public Property AutoDeviceSelected As Boolean
End Class
