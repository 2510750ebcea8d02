Imports System.Drawing.Drawing2D

''' <summary>The mirroring tips' frame: their background image drawn with round corners and a border.</summary>
Public Class frmMirrorTip
    Inherits TransparencyForm

    Public Enum RoundCornerSizes
        Small = 4
        Large = 8
    End Enum

    ''' <summary>Draws img stretched to width×height, clipped to round corners, and a border of borderWidth around it.</summary>
    Public Shared Sub DrawForm(g As Graphics, img As Image, corner As RoundCornerSizes, borderColor As Color, width As Integer, height As Integer, borderWidth As Single)
        If g Is Nothing Then Return
        Dim d As Integer = CInt(corner) * 2
        Using path As New GraphicsPath()
            path.AddArc(0, 0, d, d, 180, 90)
            path.AddArc(width - d - 1, 0, d, d, 270, 90)
            path.AddArc(width - d - 1, height - d - 1, d, d, 0, 90)
            path.AddArc(0, height - d - 1, d, d, 90, 90)
            path.CloseFigure()
            g.SmoothingMode = SmoothingMode.AntiAlias
            If img IsNot Nothing Then
                g.SetClip(path)
                g.DrawImage(img, 0, 0, width, height)
                g.ResetClip()
            End If
            Using pen As New Pen(borderColor, borderWidth)
                g.DrawPath(pen, path)
            End Using
        End Using
    End Sub
End Class
