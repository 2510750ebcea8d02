''' <summary>
''' Screen side a floating button hides against: left or right.
''' </summary>
Public Enum FlatingButtonConcealDirection
    Left
    Right
End Enum
