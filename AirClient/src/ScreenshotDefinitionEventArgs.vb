''' <summary>
''' Carries one screenshot definition to event handlers through the public, writable Quality field.
''' </summary>
Public Class ScreenshotDefinitionEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' 截图参数
    ''' </summary>
    ''' <remarks></remarks>
    Public Quality As quameVik.Android.ScreenshotDefinition

    Public Sub New(inQuality As quameVik.Android.ScreenshotDefinition)
        ' Stored as passed, with no check for Nothing.
        Me.Quality = inQuality
    End Sub
End Class
