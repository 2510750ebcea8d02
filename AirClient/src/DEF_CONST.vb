''' <summary>
''' Fixed values of the pop-up windows.
''' </summary>
Public Class DEF_CONST
    ''' <summary>The background of a pop-up (call, message, notice).</summary>
    Public Shared ReadOnly CLR_QUERY_FORMBACK As Color = Color.White
End Class
