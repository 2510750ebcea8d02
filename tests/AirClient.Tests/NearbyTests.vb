Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>Nearby devices: the home page's nearby list fills from the server; a folder dropped on a device (another account's too) keeps its folder there.</summary>
Public Class NearbyTests
    Private Shared Sub WithServer(job As Action)
        Dim server As PhoneServer = Nothing
        ' The URL goes into AirSetting.ServerUrl as well as the socket; the Bonjour test rewrites
        ' that setting to make the nearby search fail.
        AirSetting.ServerUrl = StartPhone(server)
        DesktopCachedData.Instance.AirSocket = New AirSocket(AirSetting.ServerUrl)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            job()
        Finally
            ' The setting is reset in Finally so a failed test does not leave the next one pointed
            ' at a stopped server.
            AirSetting.ServerUrl = Nothing
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheNearbyListShowsTheDevicesThatAnnounceThemselvesAndSendsFilesDroppedOnThem()
        WithServer(Sub()
                       Dim page As New AirClient.frmNearbyDeviceListview(DesktopCachedData.Instance.AirSocket.User)
                       page.Show()
                       Dim lvw = page.Controls.Find("pnlContainer", True)(0).Controls.OfType(Of ListView)().First()
                       WaitFor(Function() lvw.Items.Count = 2)
                       ' Items are named by serial and sorted, so the order in which devices
                       ' announce themselves does not matter.
                       Assert.Equal({"9A271FFAZ00", "A23ANN00001"}, lvw.Items.Cast(Of ListViewItem)().Select(Function(i) i.Name).OrderBy(Function(n) n).ToArray())
                       Dim folder As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
                       Dim file As String = IO.Path.Combine(folder, "a.txt")
                       IO.File.WriteAllText(file, "hello")
                       ' The drop lands 2 pixels inside the item's corner, converted to screen
                       ' coordinates as DragEventArgs expects.
                       Dim pt As Drawing.Point = lvw.PointToScreen(lvw.Items("A23ANN00001").Position + New Drawing.Size(2, 2))
                       ' OnDragDrop is protected and reached through reflection; the drop carries
                       ' the folder, not the file, so the folder itself must arrive.
                       GetType(Control).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lvw, {New DragEventArgs(New DataObject(DataFormats.FileDrop, {folder}), 0, pt.X, pt.Y, DragDropEffects.Copy, DragDropEffects.Copy)})
                       ' The file is expected in that device's sdcard Download folder under the
                       ' data beside the PhoneServer assembly, inside a folder named like the one
                       ' dropped.
                       Dim sent As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data", "phones", "A23ANN00001", "sdcard", "Download", IO.Path.GetFileName(folder), "a.txt")
                       WaitFor(Function() IO.File.Exists(sent))
                       Assert.Equal("hello", IO.File.ReadAllText(sent))
                       ' This test uses the server's own data rather than a copy, so the received
                       ' folder is deleted by hand.
                       IO.Directory.Delete(IO.Path.GetDirectoryName(sent), True)
                       IO.Directory.Delete(folder, True)
                       Application.OpenForms.OfType(Of AirClient.frmSendFilesPopup)().ToList().ForEach(Sub(f) f.Close())
                       page.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheNearbyListShowsTheBonjourStateWhenTheSearchFailsUntilItAnswersAgain()
        WithServer(Sub()
                       Dim url As String = AirSetting.ServerUrl
                       Dim page As New AirClient.frmNearbyDeviceListview(DesktopCachedData.Instance.AirSocket.User)
                       page.Show()
                       Dim pnl = page.Controls.Find("pnlContainer", True)(0)
                       Dim shown = Function() pnl.Controls.OfType(Of AirClient.frmNeighborInfo)().Any(Function(f) f.Visible)
                       WaitFor(Function() pnl.Controls.OfType(Of ListView)().First().Items.Count = 2)
                       ' Pointing the setting at another address makes the search fail, which
                       ' shows the frmNeighborInfo view.
                       AirSetting.ServerUrl = "http://127.0.0.1:1"
                       WaitFor(shown)
                       Assert.True(shown())
                       ' Restoring the URL lets the search answer again and hides the view.
                       AirSetting.ServerUrl = url
                       WaitFor(Function() Not shown())
                       Assert.False(shown())
                       page.Close()
                   End Sub)
    End Sub
End Class
