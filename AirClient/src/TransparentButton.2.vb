' Subclasses tbButton, suppressing background painting and otherwise deferring to the base class.
Imports quameVik.Components

Public Class TransparentButton
    Inherits tbButton
    Public Sub New()
    End Sub
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Return MyBase.CreateParams
        End Get
    End Property
    ''' <summary>
    ''' Leaving out the base call means no background fill is drawn before painting.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
    End Sub
End Class
