''' <summary>
''' The window's picture: subclasses draw their frame into BufferImage with paintBrush, and it is
''' painted as the window's background.
''' </summary>
Partial Public Class TransparencyForm

    ''' <summary>
    ''' The text for the chosen language: Simplified Chinese, Traditional Chinese (else the
    ''' simplified one), or English for any other language.
    ''' </summary>
    Protected Shared Function ToStringEx(strEnglish As String, strTraditional As String, strSimplified As String) As String
        Select Case LanguageInterface.GetInstance().InternationalLanguage
            Case "zh-cn"
                Return strSimplified
            Case "zh-tw", "zh-hk"
                Return If(String.IsNullOrEmpty(strTraditional), strSimplified, strTraditional)
            Case Else
                Return strEnglish
        End Select
    End Function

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
