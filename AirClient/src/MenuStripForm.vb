''' <summary>
''' Subclasses ToolStrip, adding nothing beyond calling the base constructor.
''' </summary>
Public Class MenuStripForm
    Inherits System.Windows.Forms.ToolStrip
    Public Sub New()
        MyBase.New()
    End Sub

End Class
