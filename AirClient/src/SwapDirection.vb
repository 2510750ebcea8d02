''' <summary>
''' Left is 3, Right 4, Up 5 and Down 6, so 0 matches no member.
''' </summary>
Public Enum SwapDirection
    Left = 3
    Right
    Up
    Down
End Enum
