''' <summary>
''' The layout settings the pages' designers give the label: where its text sits, how long a line
''' may grow, its line heights and whether it wraps.
''' </summary>
Partial Public Class tbMultilineLable
    Public Property TextAlign As ContentAlignment
    Public Property AutoSizeLength As Integer
    Public Property FirstLineHeight As Integer
    Public Property IsWrapText As Boolean
    Public Property Limit As Integer
    Public Property LineHeight As Integer
End Class
