''' <summary>
''' The call history window of a phone, opened from the call page: the phone's call records, as the
''' Call records page shows them, under a title band with its ×.
''' </summary>
Public Class frmCallMessageRecord
    Inherits frmAirBase

    Public Sub New(app As IApplication, dev As AirDevice)
        MyBase.New(app)
        Me.mDev = dev
        Me.Text = Strings.CallHistory
        Me.TitleHeight = 30
        Me.Padding = New Padding(0, 30, 0, 0)
        Me.ClientSize = New Size(800, 560)
        Dim page As New frmCallRecords(app) With {.TopLevel = False, .FormBorderStyle = FormBorderStyle.None, .Dock = DockStyle.Fill}
        AddHandler page.Load, Sub() page.SelecteDevice(dev)
        Me.Controls.Add(page)
        page.Show()
    End Sub

End Class
