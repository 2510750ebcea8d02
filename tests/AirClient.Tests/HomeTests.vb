Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The home page's job: its list holds the account's phones and its entries; a choice shows its view in the content area.</summary>
Public Class HomeTests
    <Fact>
    Public Sub TheListsChoiceShowsItsView()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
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
