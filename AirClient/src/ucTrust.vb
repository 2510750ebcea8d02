''' <summary>
''' The settings page that lists the phones bound to the signed-in account, filled each time it
''' is shown.
''' </summary>
Public Class ucTrust

    Private Sub ucTrust_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then
            Return
        End If
        lstDevices.Items.Clear()
        Dim socket As AirSocket = DesktopCachedData.Instance.AirSocket
        If socket IsNot Nothing Then
            For Each dev As AirDevice In socket.DeviceController.GetDevices()
                lstDevices.Items.Add(String.Format("{0}  ({1})", dev.Name, dev.Model))
            Next
        End If
    End Sub

End Class
