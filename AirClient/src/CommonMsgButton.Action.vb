Partial Class CommonMsgButton
    ''' <summary>What the button does, handed on to the clicked button's ActionModel (frmCommonMsg).</summary>
    Public Property ActionId As String
    Public Property CodeAction As String
    Public Property Extra As String
End Class
