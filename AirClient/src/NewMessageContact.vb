''' <summary>
''' A recipient picked for a new SMS conversation: the contact's name (or the number) and the number.
''' </summary>
Public Class NewMessageContact
    Public Property Name As String
    Public Property Number As String
End Class
