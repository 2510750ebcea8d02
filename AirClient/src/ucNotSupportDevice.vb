Public Class ucNotSupportDevice

    ''' <summary>
    ''' The number tells which module the device lacks; the hint reads the same for every module.
    ''' </summary>
    Public Sub New(Optional intModule As Integer = 0)
        InitializeComponent()
    End Sub

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Calling the base keeps the Load event raised for any handlers.
        MyBase.OnLoad(e)
    End Sub

End Class
