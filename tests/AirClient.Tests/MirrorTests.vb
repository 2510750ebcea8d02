Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>Mirroring's job: chosen in the phone's tool window, the mirroring window shows the phone's screen, fetched from the phone stand-in.</summary>
Public Class MirrorTests
    <Fact>
    Public Sub TheMirrorWindowShowsThePhonesScreen()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New AirClient.frmAirTabControl(Nothing, dev)
                host.Show()
                Dim pnlMain As Control = host.Controls("pnlMain")
                CType(pnlMain.Controls.OfType(Of AirClient.ucImeMirrorSelect)().Single().Controls("btnAirMirror"), Button).PerformClick()
                Dim vnc As AirClient.frmVNC = pnlMain.Controls.OfType(Of AirClient.frmVNC)().Single()
                WaitFor(Function() vnc.ConnectStatus <> 0)
                Assert.Equal(1, vnc.ConnectStatus)
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
