''' <summary>
''' The phones on USB as a table (ID, Model, State), read afresh when a phone came back on USB.
''' </summary>
Public NotInheritable Class MainView
    Public Shared Property AirDeviceDatatable As DataTable

    ''' <summary>Runs adb once more and lists the phones; the given one must be among them.</summary>
    Public Shared Function UpdateListView(id As String) As DataTable
        UsbDeviceDetector.GetInstance().Detect()
        If Not UsbDeviceDetector.GetInstance().ContainsDevice(id) Then Throw New AirMirroException(AirErrorCode.ADBConnectionTimeout)
        Dim dt As New DataTable()
        dt.Columns.Add("ID")
        dt.Columns.Add("Model")
        dt.Columns.Add("State")
        For Each dev In UsbDeviceDetector.GetInstance().AdbDevices.Values.ToList()
            dt.Rows.Add(dev.ID, dev.ProductModel, dev.State.ToString())
        Next
        Return dt
    End Function
End Class
