Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The backup tab's job: Back up brings the phone's new photos into the photo backup folder and shows the result; a second run brings only what is new; with the phone out of reach it fails, and works again once the phone is back; with the phone taken off the account it fails.</summary>
Public Class BackupTests
    <Fact>
    Public Sub BackUpBringsThePhonesNewPhotosAndShowsTheResult()
        Dim server As PhoneServer = Nothing
        Dim data As String = SampleDataCopy()
        Dim url As String = StartPhone(server, data)
        Dim socket As New AirSocket(url)
        ' Under the user's data folder, each phone's files under their own folders: same names don't meet.
        Dim phone As String = IO.Path.Combine(data, "phones", "9A271FFAZ00")
        Dim sdcard As String = IO.Path.Combine(phone, "sdcard")
        Dim shot As String = IO.Path.Combine(sdcard, "DCIM", "Screenshots", "IMG_0001.png")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(shot))
        IO.File.WriteAllBytes(shot, New Byte() {1, 2, 3})
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Dim backup As String = IO.Path.Combine(quameVik.CoreFoundation.Folder.UserDataFolder, "Backup", "Photo", dev.SerialNumber, "DCIM")
            Dim photo As String = IO.Path.Combine(backup, "Camera", "IMG_0001.png")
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
                Assert.Equal(IO.File.ReadAllBytes(IO.Path.Combine(sdcard, "DCIM", "Camera", "IMG_0001.png")), IO.File.ReadAllBytes(photo))
                Assert.Equal(New Byte() {1, 2, 3}, IO.File.ReadAllBytes(IO.Path.Combine(backup, "Screenshots", "IMG_0001.png")))
                Assert.Equal("100%", ctl("lnkProgress").Text)
                Assert.Equal(AirCloudType.PHOTO, dev.CloudItem.Type)
                ' A second run copies only what is new.
                IO.File.Delete(photo)
                btnOpenFolder.Hide()
                CType(ctl("btnStartBackup"), Button).PerformClick()
                WaitFor(Function() btnOpenFolder.Visible)
                Assert.False(IO.File.Exists(photo))
                ' With the phone out of reach the failure shows; once it is back, Back up works again.
                server.Stop()
                CType(ctl("btnStartBackup"), Button).PerformClick()
                WaitFor(Function() ctl("btnStartBackup").Visible)
                Assert.True(ctl("btnStartBackup").Visible)
                Assert.Equal(AirClient.App.Language.AC_FAILED_HINT, ctl("btnHint").Text)
                server = New PhoneServer(New Uri(url).Port, data)
                server.Start()
                CType(ctl("btnStartBackup"), Button).PerformClick()
                WaitFor(Function() btnOpenFolder.Visible)
                Assert.True(btnOpenFolder.Visible)
                ' A phone taken off the account while its window is open fails the same way.
                IO.Directory.Delete(phone, True)
                CType(ctl("btnStartBackup"), Button).PerformClick()
                WaitFor(Function() ctl("btnStartBackup").Visible)
                Assert.Equal(AirClient.App.Language.AC_FAILED_HINT, ctl("btnHint").Text)
            End Using
        Finally
            socket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
