''' <summary>
''' The premium offer of a paid feature: the account is free, so it only tells that the feature is paid.
''' </summary>
Public Class Premium
    Inherits frmAirBase

    Public Sub New(app As IApplication, dev As AirDevice)
        MyBase.New(app)
        Me.mDev = dev
    End Sub

End Class
