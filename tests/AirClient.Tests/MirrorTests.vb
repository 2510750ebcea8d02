Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>Mirroring's job: chosen in the phone's tool window, the mirroring window shows the phone's screen, fetched from the phone stand-in.</summary>
Public Class MirrorTests
    <Fact>
    Public Sub TheMirrorWindowShowsThePhonesScreen()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim server As New PhoneServer(port, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data"))
        server.Start()
        Dim socket As New AirSocket("http://127.0.0.1:" & port)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New AirClient.frmAirTabControl(Nothing, dev)
                host.Show()
                Dim pnlMain As Control = host.Controls("pnlMain")
                CType(pnlMain.Controls.OfType(Of AirClient.ucImeMirrorSelect)().Single().Controls("btnAirMirror"), Button).PerformClick()
                Dim vnc As AirClient.frmVNC = pnlMain.Controls.OfType(Of AirClient.frmVNC)().Single()
                Dim sw As Stopwatch = Stopwatch.StartNew()
                While vnc.ConnectStatus = 0 AndAlso sw.ElapsedMilliseconds < 10000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                Assert.Equal(1, vnc.ConnectStatus)
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
