''' <summary>
''' The colour table a list is drawn with.
''' </summary>
Public Enum FiColorTable
    LightColor
End Enum
