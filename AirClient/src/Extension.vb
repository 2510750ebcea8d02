Imports System.Runtime.CompilerServices

Namespace Extend

    ''' <summary>
    ''' Extension methods on framework types that the client's code calls.
    ''' </summary>
    Public Module Extension

        ''' <summary>
        ''' Appends a value that goes between a pair of tags of a command text: &amp;, &lt;, &gt;
        ''' and quotes are written as XML entities, so a value that holds tags itself (a nested
        ''' item) cannot end the outer tag. Nothing appends nothing.
        ''' </summary>
        <Extension()>
        Public Function AppendCmdValue(ByVal sb As System.Text.StringBuilder, ByVal strValue As String) As System.Text.StringBuilder
            Return sb.Append(System.Security.SecurityElement.Escape(strValue))
        End Function

        ''' <summary>
        ''' The size of the screen's picture when it and a bar of borderHeight below it must fit
        ''' in maxHeight: the height is maxHeight - borderHeight and the width keeps the screen's
        ''' proportion. Without blnEnlarge the picture is never larger than the screen itself;
        ''' blnEven rounds both sides down to even numbers; blnWithBorder adds the bar to the
        ''' height that is returned.
        ''' </summary>
        <Extension()>
        Public Function ResizeByBorder(ByVal scr As Screen, ByVal maxHeight As Integer, ByVal borderHeight As Integer, Optional ByVal blnEnlarge As Boolean = True, Optional ByVal blnEven As Boolean = True, Optional ByVal blnWithBorder As Boolean = False) As Size
            Dim intHeight As Integer = Math.Max(0, maxHeight - borderHeight)
            If Not blnEnlarge Then intHeight = Math.Min(intHeight, scr.Bounds.Height)
            Dim intWidth As Integer = CInt(Math.Round(scr.Bounds.Width * intHeight / CDbl(Math.Max(1, scr.Bounds.Height))))
            If blnEven Then
                intWidth -= intWidth Mod 2
                intHeight -= intHeight Mod 2
            End If
            If blnWithBorder Then intHeight += borderHeight
            Return New Size(intWidth, intHeight)
        End Function

        ''' <summary>A new picture with the image drawn at the given size.</summary>
        <Extension()>
        Public Function Resize(ByVal img As Image, ByVal sz As Size) As Image
            Dim bmp As New Bitmap(Math.Max(1, sz.Width), Math.Max(1, sz.Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
                g.DrawImage(img, New Rectangle(Point.Empty, bmp.Size))
            End Using
            Return bmp
        End Function

        <Extension()>
        Public Function Resize(ByVal img As Image, ByVal intWidth As Integer, ByVal intHeight As Integer) As Image
            Return img.Resize(New Size(intWidth, intHeight))
        End Function

        ''' <summary>
        ''' Centres the panel's visible controls, set side by side, in the area (left, top, width,
        ''' height): each is centred vertically, and the left where the row starts is returned.
        ''' For example, controls 30 + 30 + 40 wide in an area 200 wide start at 50.
        ''' </summary>
        <Extension()>
        Public Function AlignCenter(ByVal pnl As Panel, ByVal left As Integer, ByVal top As Integer, ByVal width As Integer, ByVal height As Integer) As Integer
            Dim intRowWidth As Integer = 0
            For Each ctl As Control In pnl.Controls
                If Not ctl.Visible Then Continue For
                intRowWidth += ctl.Width
                ctl.Top = top + (height - ctl.Height) \ 2
            Next
            Return left + (width - intRowWidth) \ 2
        End Function

        ''' <summary>True for an odd value, which must be adjusted by one to halve evenly.</summary>
        <Extension()>
        Public Function IsAdjusting(ByVal value As Integer) As Boolean
            Return value Mod 2 <> 0
        End Function

    End Module

End Namespace
