''' <summary>
''' A recipient picked for a new SMS conversation.
''' </summary>
Public Class NewMessageContact
End Class
