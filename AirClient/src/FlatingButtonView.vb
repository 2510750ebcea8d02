''' <summary>
''' Floating button display states, including the transitions between shown and hidden.
''' </summary>
Public Enum FlatingButtonView
    Normal
    NormalToConceal
    Conceal
    ConcealToNormal
End Enum
