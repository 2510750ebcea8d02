Public Class ucNotSupportDevice

    Protected Overrides Sub OnLoad(e As EventArgs)
        ' Calling the base keeps the Load event raised for any handlers.
        MyBase.OnLoad(e)
    End Sub

End Class
