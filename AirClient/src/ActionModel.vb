''' <summary>
''' What a pop-up's action button does: kept in the button's Tag (frmCommonMsg).
''' </summary>
Public Class ActionModel
    Public Property ActionId As String
    Public Property CodeAction As String
    Public Property Extra As String
End Class
