''' <summary>
''' The text box that shows the current folder of the phone's file browser.
''' </summary>
Public Class tbTextBoxPath
    Inherits TextBox
End Class
