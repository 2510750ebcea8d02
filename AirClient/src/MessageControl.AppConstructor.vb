Partial Public Class MessageControl
    ''' <summary>
    ''' Takes an IApplication but builds the control through the parameterless constructor.
    ''' </summary>
    Public Sub New(app As IApplication)
        Me.New()
    End Sub
End Class
