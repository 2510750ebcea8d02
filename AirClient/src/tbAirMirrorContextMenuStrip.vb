' A context menu strip that keeps its own list of FunctionRow objects, filled through AddRow, and
' updates each row's hover flag as the pointer moves. Rows are checked against the pointer by
' their RowRectangle, so each row's rectangle must be set by the caller in the strip's client
' coordinates. The paint, grip and mouse-down overrides simply defer to the base class.
Imports quameVik.Components
Imports quameVik.Android

Public Class tbAirMirrorContextMenuStrip
    Inherits ContextMenuStrip
    Private mFunctionItem As List(Of FunctionRow)
    Private mRowWidth As Integer
    Private mRowHeight As Integer
    Private mRowSelectBackgroundImage As Image
    Private mBackgroundImage As Image


    Private mFont As Font
    Private mColor As Color
    Private mSelectColor As Color

    Private mRowNameLeft As Integer
    Public Sub New()
        MyBase.New()

        Me.mFunctionItem = New List(Of FunctionRow)

        ' Each row is 173 by 40 pixels by default.
        Me.mRowWidth = 173
        Me.mRowHeight = 40

        Me.mFont = New Font("Microsoft YaHei", 12)
        Me.mColor = Color.FromArgb(0, 0, 0)
        Me.mSelectColor = Color.FromArgb(255, 255, 255)

        ' The row name is indented 14 pixels from the row's left edge.
        Me.mRowNameLeft = 14

    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaintBackground(e)
    End Sub
    Protected Overrides Sub OnPaintGrip(ByVal e As PaintEventArgs)
        MyBase.OnPaintGrip(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal mea As MouseEventArgs)
        MyBase.OnMouseMove(mea)
        ' Every row is checked on each move, so rows with overlapping rectangles can both end up
        ' hovered, and rows outside the pointer are cleared in the same pass.
        For Each row As FunctionRow In Me.mFunctionItem
            If row.RowRectangle.Contains(mea.Location) Then
                If Not row.RowHover Then
                    row.RowHover = True
                End If
            Else
                If row.RowHover Then
                    row.RowHover = False

                End If
            End If
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
    End Sub
    Public Sub AddRow(ByVal row As FunctionRow)
        ' The list accepts any row, including one already added; order of addition is the order
        ' rows are hit-tested.
        Me.mFunctionItem.Add(row)
    End Sub

End Class
