Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The home page's job: its list holds the account's phones and its entries; a choice shows its view in the content area.</summary>
Public Class HomeTests
    <Fact>
    Public Sub TheListsChoiceShowsItsView()
        Dim server As PhoneServer = Nothing
        ' server starts as Nothing and is filled by StartPhone, which is what lets the Finally
        ' block stop it; the returned URL is where the socket connects.
        Dim url As String = StartPhone(server)
        ' The socket goes into the shared DesktopCachedData instance before the form is built, and
        ' the device lookup below reads it back from there.
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Using home As New AirClient.frmAirMirrorHome(AirClient.FrmMain.Instance)
                home.Show()
                Dim content As Control = home.Controls.Find("pnlLeft", True).Single()
                ' shown picks the one visible Form in pnlLeft; Single throws on none or several,
                ' so each use also checks that only one view is showing.
                Dim shown = Function() content.Controls.OfType(Of Form)().Single(Function(f) f.Visible)
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.HomePage, home.mCurrentView)
                Assert.IsType(Of AirClient.frmHomepage)(shown())

                Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "R58M12ABCDE")
                home.SelecteDevice(dev)
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.SingleDevice, home.mCurrentView)
                Assert.Same(dev, home.CurrentDevice)
                ' With a single device chosen no Form in pnlLeft is visible, so shown would throw
                ' here and the check filters instead.
                Assert.Empty(content.Controls.OfType(Of Form)().Where(Function(f) f.Visible))

                home.ToSystemNotify()
                Assert.Equal(AirClient.frmAirMirrorHome.ViewStyle.SystemNotification, home.mCurrentView)
                Assert.IsType(Of AirClient.frmSystemNotify)(shown())
            End Using
        Finally
            ' Closing in Finally releases the socket and the server even when an assertion above
            ' fails.
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheListShowsItsEntriesTitlesAndFollowsARenamedPhone()
        WithData(Sub(data)
                     Using home As New AirClient.frmAirMirrorHome(AirClient.FrmMain.Instance)
                         home.Show()
                         home.SelecteDevice(DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("R58M12ABCDE"))
                         Dim tab As AirClient.frmAirTabControl = home.ShowAirMirror()
                         Dim dgv = CType(home.Controls.Find("dgvDevice", True).First(), DataGridView)
                         ' Row 0 is the Home entry, so the phone's row is looked up by serial
                         ' rather than by position.
                         Assert.Equal("Home", dgv.Rows(0).Cells(0).Value)
                         Dim json As String = IO.Path.Combine(data, "phones", "R58M12ABCDE", "device.json")
                         IO.File.WriteAllText(json, IO.File.ReadAllText(json).Replace("Galaxy S10", "Work phone"))
                         Dim row = dgv.Rows.OfType(Of quameVik.Components.tbDataGridViewContactRow)().Single(Function(r) r.Device.SerialNumber = "R58M12ABCDE")
                         ' Both the list row and the open tab must pick up the new name; waiting
                         ' on one alone could assert before the other has changed.
                         WaitFor(Function() row.Value1 = "Work phone" AndAlso tab.Title = "Work phone")
                         Assert.Equal("Work phone", row.Value1)
                         ' The phone's open tool window follows too.
                         Assert.Equal("Work phone", tab.Title)
                         tab.Dispose()
                     End Using
                 End Sub)
    End Sub
End Class
