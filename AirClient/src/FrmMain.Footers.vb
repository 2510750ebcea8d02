Partial Public Class FrmMain
    Public ReadOnly Property Footers As AirViewArea Implements IApplication.Footers
        Get
            ' The footers are the same panel that MainViewArea returns.
            Return Me.pnlMainView
        End Get
    End Property
End Class
