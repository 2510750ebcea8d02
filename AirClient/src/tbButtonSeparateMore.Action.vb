Partial Class tbButtonSeparateMore
    ''' <summary>What the button does when clicked (set by the form that holds it).</summary>
    Public Property Action As ActionModel
End Class
