Imports quameVik.Components

''' <summary>
''' The window's picture: subclasses draw their frame into BufferImage with paintBrush, and it is
''' painted as the window's background.
''' </summary>
Partial Public Class TransparencyForm
    Protected paintBrush As New tbPaintBrushes()
    Private mBufferImage As Bitmap

    Protected ReadOnly Property BufferImage As Bitmap
        Get
            If mBufferImage Is Nothing OrElse mBufferImage.Size <> Me.Size Then
                mBufferImage = New Bitmap(Math.Max(1, Me.Width), Math.Max(1, Me.Height))
            End If
            Return mBufferImage
        End Get
    End Property

    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        If mBufferImage IsNot Nothing Then e.Graphics.DrawImage(mBufferImage, 0, 0)
    End Sub
End Class
