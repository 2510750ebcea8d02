Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The backup tab's job: Back up brings the phone's new photos into the photo backup folder and shows the result.</summary>
Public Class BackupTests
    <Fact>
    Public Sub BackUpBringsThePhonesNewPhotosAndShowsTheResult()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Dim photo As String = IO.Path.Combine(AirClient.App.tempUser.FolderPhotoBackup, "IMG_0001.png")
            IO.File.Delete(photo)
            IO.File.Delete(IO.Path.Combine(dev.GetAirCloudBackupPath(dev), "lts.json"))
            Using host As New AirClient.frmAirTabControl(Nothing, dev)
                host.Show()
                host.SelectButtonType(AirClient.AirTabControlButtonType.AirCloud)
                Dim page As Form = host.Controls("pnlAirCloud").Controls.OfType(Of AirClient.frmAirCloud)().Single()
                Dim ctl = Function(name As String) CType(page.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(page), Control)
                Dim btnOpenFolder As Control = ctl("btnOpenFolder")
                CType(ctl("btnStartBackup"), Button).PerformClick()
                WaitFor(Function() btnOpenFolder.Visible)
                Assert.True(btnOpenFolder.Visible)
                Assert.True(IO.File.Exists(photo))
                Assert.Equal("100%", ctl("lnkProgress").Text)
                Assert.Equal(AirCloudType.PHOTO, dev.CloudItem.Type)
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
