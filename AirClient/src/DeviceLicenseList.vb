''' <summary>
''' The phones' licences; it tells the pages when a phone's summary is to be shown again.
''' </summary>
Public Class DeviceLicenseList
    Public Event OnDeviceSummaryChanged As EventHandler

    Public Sub RefreshDeviceSummary(strModelName As String, strDevID As String)
        RaiseEvent OnDeviceSummaryChanged(Me, EventArgs.Empty)
    End Sub
End Class
