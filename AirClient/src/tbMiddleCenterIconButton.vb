Imports quameVik.Components

''' <summary>
''' A tbButton whose icon keeps its own size (one frame of a strip when ImageState is Linear or
''' Visible) and sits in the middle of the button. ImageMask is a second icon drawn centred over it.
''' </summary>
Public Class tbMiddleCenterIconButton
    Inherits tbButton

    Private mImageMask As Image

    Public Sub New()
        MyBase.New()
        Me.ImageFixedSize = True
        Me.ImageAlign = ContentAlignment.MiddleCenter
    End Sub

    Public Property ImageMask As Image
        Get
            Return mImageMask
        End Get
        Set(ByVal value As Image)
            mImageMask = value
            Me.Invalidate()
        End Set
    End Property

    ''' <summary>A right click: the button's "more" menu.</summary>
    Public Event MoreClick As EventHandler

    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = MouseButtons.Right Then RaiseEvent MoreClick(Me, e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If mImageMask IsNot Nothing Then
            e.Graphics.DrawImage(mImageMask, New Rectangle((Me.Width - mImageMask.Width) \ 2, (Me.Height - mImageMask.Height) \ 2, mImageMask.Width, mImageMask.Height))
        End If
    End Sub
End Class
