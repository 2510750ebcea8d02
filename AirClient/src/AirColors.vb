''' <summary>
''' Colours the client names by their RGB value (C30B252 = #30B252).
''' </summary>
Public Class AirColors
    Public Shared ReadOnly C30B252 As Color = Color.FromArgb(&H30, &HB2, &H52)
End Class
