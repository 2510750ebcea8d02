''' <summary>
''' What a page shows while the account has no phone bound to it.
''' </summary>
Public Class ucNoBindingDevice

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The page hands over its application; the hint needs nothing from it.
    ''' </summary>
    Public Sub New(application As IApplication)
        Me.New()
    End Sub

End Class
