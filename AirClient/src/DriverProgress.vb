''' <summary>
''' A progress bar that paints itself: BackColor behind, the done part in ForeColor from the left,
''' and a one-pixel frame in BorderColor.
''' </summary>
Public Class DriverProgress
    Inherits ProgressBar

    Private mBorderColor As Color = Color.Gray

    Public Sub New()
        ' UserPaint hands all drawing to OnPaint below, and double buffering draws it off screen
        ' first.
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Public Property BorderColor As Color
        Get
            Return mBorderColor
        End Get
        Set(ByVal value As Color)
            mBorderColor = value
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Using b As New SolidBrush(Me.BackColor)
            g.FillRectangle(b, Me.ClientRectangle)
        End Using
        ' When Maximum equals Minimum there is no range to divide by, so only the background and
        ' frame are drawn.
        If Me.Maximum > Me.Minimum Then
            ' The frame takes one pixel on each side, so the fill spans Width - 2: with Width 102,
            ' Value 25 and range 0–100, intDone = 100 * 25 / 100 = 25 pixels.
            Dim intDone As Integer = CInt((Me.Width - 2) * (Me.Value - Me.Minimum) / (Me.Maximum - Me.Minimum))
            Using b As New SolidBrush(Me.ForeColor)
                g.FillRectangle(b, 1, 1, intDone, Me.Height - 2)
            End Using
        End If
        Using p As New Pen(mBorderColor)
            ' Width - 1 and Height - 1 keep the one-pixel frame inside the control.
            g.DrawRectangle(p, 0, 0, Me.Width - 1, Me.Height - 1)
        End Using
    End Sub
End Class
