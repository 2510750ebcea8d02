' Draws the IME settings popup's frame into its back buffer, and closes the popup once it loses
' focus.
Imports quameVik.Components

Public Class frmSettingIme
    Private Sub DrawWindow()
        Dim rect2 As New Rectangle(0, 0, Me.Width, Me.Height)

        ' This Graphics object is created from the buffer image and disposed at the end of the
        ' method.
        Dim localGraphics As Graphics = Graphics.FromImage(Me.BufferImage)
        tbWinGDI.DrawBorderShadow(localGraphics, rect2, tbResources.WinBorderColor, 3, 10, 70)

        ' The brushes are shared, so they are reset before this window's colours are set.
        paintBrush.BorderBrush2.Reset()
        paintBrush.BorderBrush.Reset()
        paintBrush.BGBrush.Reset()

        paintBrush.BorderBrush.BrushColor = tbResources.WinBorderColor2
        paintBrush.BGBrush.BrushColor = tbResources.WinBGColor
        paintBrush.BorderBrush2.BrushColor = tbResources.WinBorderColor4
        tbGDI.DrawRectangle(localGraphics, rect2, tbSplitStructure.All, paintBrush)

        localGraphics.Dispose()

    End Sub

    Private Sub frmSettingIme_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Clicking anywhere outside the window deactivates it and therefore closes it.
        Me.Close()
    End Sub

End Class
