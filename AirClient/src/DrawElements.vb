Imports System.Drawing.Drawing2D

''' <summary>
''' 标注元素基类
''' </summary>
Public Class AnnotationElementBase
    Implements IAnnotationElement

    ''' <summary>
    ''' 颜色
    ''' </summary>
    Protected mColor As Color

    ''' <summary>
    ''' 宽度
    ''' </summary>
    Protected mWidth As Integer

    ''' <summary>
    ''' 绘制
    ''' </summary>
    Public Overridable Sub Draw(g As Graphics) Implements IAnnotationElement.Draw

    End Sub

End Class

''' <summary>
''' 矩形标注
''' </summary>
Public Class RectangleElement
    Inherits AnnotationElementBase

#Region "数据"

    ''' <summary>
    ''' 矩形
    ''' </summary>
    Private mRect As Rectangle

#End Region

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    Sub New(ByVal rect As Rectangle, ByVal color As Color, ByVal intWidth As Integer)
        mRect = rect
        mColor = color
        mWidth = intWidth
    End Sub

    ''' <summary>
    ''' 绘制矩形
    ''' </summary>
    Public Overrides Sub Draw(g As Graphics)
        ' The base Draw is empty, so calling it first adds nothing before the rectangle is drawn.
        MyBase.Draw(g)
        Using p = New Pen(mColor, mWidth)
            p.DashStyle = DashStyle.Solid
            ' SmoothingMode is set on the caller's Graphics and not restored, so later drawing on
            ' the same g also stays anti-aliased.
            g.SmoothingMode = SmoothingMode.HighQuality
            g.DrawRectangle(p, mRect)
        End Using
    End Sub
End Class

''' <summary>
''' 圆形标注
''' </summary>
Public Class CircleElement
    Inherits AnnotationElementBase

#Region "数据"

    ''' <summary>
    ''' 矩形，代表圆形的外切矩形
    ''' </summary>
    Private mCircle As Rectangle

#End Region

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    Sub New(ByVal circle As Rectangle, ByVal color As Color, ByVal intWidth As Integer)
        mCircle = circle
        mColor = color
        mWidth = intWidth
    End Sub

    ''' <summary>
    ''' 绘制
    ''' </summary>
    Public Overrides Sub Draw(g As Graphics)
        MyBase.Draw(g)
        Using p = New Pen(mColor, mWidth)
            p.DashStyle = DashStyle.Solid
            g.SmoothingMode = SmoothingMode.HighQuality
            ' The ellipse fits inside mCircle. It is a true circle only when Width equals Height.
            g.DrawEllipse(p, mCircle)
        End Using
    End Sub
End Class

''' <summary>
''' 箭头标注
''' </summary>
Public Class ArrowElement
    Inherits AnnotationElementBase

#Region "数据"
    ''' <summary>
    ''' 矩形，表示箭头的起点和终点
    ''' </summary>
    Private mLine As Rectangle
#End Region

    Sub New(ByVal line As Rectangle, ByVal color As Color, ByVal intWidth As Integer)
        mLine = line
        mColor = color
        mWidth = intWidth
    End Sub

    Public Overrides Sub Draw(g As Graphics)
        MyBase.Draw(g)
        Using p = New Pen(mColor, mWidth)
            p.EndCap = LineCap.Round
            g.SmoothingMode = SmoothingMode.HighQuality
            ' The line runs from (X, Y) to (Right, Bottom), so Width and Height are the offset to
            ' the end point. For example, X=10, Y=20, Width=30, Height=-5 ends at (40, 15).
            g.DrawLine(p, mLine.X, mLine.Y, mLine.Right, mLine.Bottom)
        End Using
    End Sub
End Class


''' <summary>
''' 文字标注
''' </summary>
Public Class TextElement
    Inherits AnnotationElementBase

#Region "数据"

    ''' <summary>
    ''' 边界矩形
    ''' </summary>
    Private mRect As RectangleF

    ''' <summary>
    ''' 文字
    ''' </summary>
    Private mText As String

    ''' <summary>
    ''' 字体
    ''' </summary>
    Private mFont As Font
#End Region

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    Public Sub New(ByVal strText As String, ByVal rect As Rectangle, ByVal color As Color, ByVal intWidth As Integer)
        ' The Rectangle widens to a RectangleF. DrawString wraps the text within it and clips
        ' anything outside.
        mRect = rect
        mColor = color
        mWidth = intWidth
        mText = strText
        ' The text size comes only from a fixed 12-point font, never from intWidth. The font is
        ' created on each Draw and released when that Draw ends.
    End Sub

    ''' <summary>
    ''' 绘制
    ''' </summary>
    Public Overrides Sub Draw(g As Graphics)
        MyBase.Draw(g)
        Using p = New Pen(mColor, mWidth)
            Using b = New SolidBrush(mColor)
                Using f = New Font(ConsoleEx.Default.Font.Name, 12, FontStyle.Regular)
                    g.DrawString(mText, f, b, mRect)
                End Using
            End Using
        End Using
    End Sub
End Class

''' <summary>
''' 铅笔涂鸦标注
''' </summary>
Public Class PathElement
    Inherits AnnotationElementBase

#Region "数据"

    ''' <summary>
    ''' 路径对象
    ''' </summary>
    Private mPath As GraphicsPath

#End Region

    ''' <summary>
    ''' 构造函数
    ''' </summary>
    Sub New(ByVal path As GraphicsPath, ByVal color As Color, ByVal intWidth As Integer)
        ' GraphicsPath is a reference type, so later changes to the caller's path show up on the
        ' next Draw.
        mPath = path
        mColor = color
        mWidth = intWidth
    End Sub

    ''' <summary>
    ''' 绘制
    ''' </summary>
    Public Overrides Sub Draw(g As Graphics)
        MyBase.Draw(g)
        Using p = New Pen(mColor, mWidth)
            p.DashStyle = DashStyle.Solid
            g.SmoothingMode = SmoothingMode.HighQuality
            g.DrawPath(p, mPath)
        End Using
    End Sub

End Class
