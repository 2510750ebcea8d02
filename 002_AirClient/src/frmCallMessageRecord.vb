''' <summary>
''' The call history window of a phone, opened from the call page.
''' </summary>
Public Class frmCallMessageRecord
    Inherits frmAirBase

    Public Sub New(app As IApplication, dev As AirDevice)
        MyBase.New(app)
        Me.mDev = dev
    End Sub

End Class
