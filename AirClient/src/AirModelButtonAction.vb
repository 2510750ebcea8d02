''' <summary>
''' The action button of a module page (e.g. Retry), drawn with rounded edges.
''' </summary>
Public Class AirModelButtonAction
    Inherits quameVik.Components.tbButton

    ''' <summary>Clips the button to a rectangle whose ends are half circles of its height.</summary>
    Public Sub RoundEdge()
        If Width <= 0 OrElse Height <= 0 Then Exit Sub
        Dim path As New Drawing2D.GraphicsPath()
        path.AddArc(0, 0, Height, Height, 90, 180)
        path.AddArc(Width - Height, 0, Height, Height, 270, 180)
        path.CloseFigure()
        Region = New Region(path)
    End Sub
End Class
