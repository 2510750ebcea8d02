Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The home page's job: its list holds the account's phones and its entries; a choice shows its view in the content area.</summary>
Public Class HomeTests
    <Fact>
    Public Sub TheListsChoiceShowsItsView()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim server As New PhoneServer(port, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data"))
        server.Start()
        DesktopCachedData.Instance.AirSocket = New AirSocket("http://127.0.0.1:" & port)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Using home As New AirClient.frmAirMirrorHome(AirClient.FrmMain.Instance)
                home.Show()
                Dim content As Control = home.Controls.Find("pnlLeft", True).Single()
                Dim shown = Function() content.Controls.OfType(Of Form)().Single(Function(f) f.Visible)
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.HomePage, home.mCurrentView)
                Assert.IsType(Of AirClient.frmHomepage)(shown())

                Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "R58M12ABCDE")
                home.SelecteDevice(dev)
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.SingleDevice, home.mCurrentView)
                Assert.Same(dev, home.CurrentDevice)
                Assert.Empty(content.Controls.OfType(Of Form)().Where(Function(f) f.Visible))

                home.ToSystemNotify()
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.SystemNotification, home.mCurrentView)
                Assert.IsType(Of AirClient.frmSystemNotify)(shown())
            End Using
        Finally
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
        End Try
    End Sub
End Class
