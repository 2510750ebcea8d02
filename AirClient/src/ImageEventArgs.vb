''' <summary>
''' Raised by the picture viewer of the file pages for a picture it deletes, rotates or selects.
''' </summary>
Public Class ImageEventArgs
    Inherits EventArgs
End Class
