Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>Mirroring's job: chosen in the phone's tool window, the mirroring window shows the phone's screen, fetched from the phone stand-in;
''' a click on it, a typed key and the screenshot button reach the phone or the PC folder.</summary>
Public Class MirrorTests
    <Fact>
    Public Sub TheMirrorWindowShowsThePhonesScreen()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(SampleData, data)
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        Dim shots = Function() IO.Directory.GetFiles(AirClient.RegistryHelper.PCImagePath, "Screenshot_*.png")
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
                Dim mirror = vnc.Controls.OfType(Of AirClient.ucAirMirrorControl)().Single()
                Dim pb As Control = mirror.Controls.Find("pbScreenImage", True)(0)
                Dim click = New MouseEventArgs(MouseButtons.Left, 1, pb.Width \ 2, pb.Height \ 4, 0)
                For Each name In {"OnMouseDown", "OnMouseUp"}
                    GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pb, {click})
                Next
                GetType(AirClient.ucAirMirrorControl).GetMethod("ProcessCmdKey", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(mirror, {New Message(), Keys.B})
                IO.Directory.CreateDirectory(AirClient.RegistryHelper.PCImagePath)
                Dim before = shots().Length
                CType(mirror.Controls.Find("btnScreenshot", True)(0), Button).PerformClick()
                Assert.Equal(before + 1, shots().Length)
                IO.File.Delete(shots().Max())
                Dim log = IO.Path.Combine(data, "phones", "9A271FFAZ00", "log.txt")
                WaitFor(Function() IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).Contains("""code"":30"))
                Dim text = IO.File.ReadAllText(log)
                Dim size As Drawing.Size
                Using phone = Drawing.Image.FromFile(IO.Path.Combine(data, "phones", "9A271FFAZ00", "screen.png"))
                    size = phone.Size
                End Using
                Assert.Contains($"{{""kind"":""touch"",""x"":{click.X * size.Width \ pb.Width},""y"":{click.Y * size.Height \ pb.Height},""code"":1}}", text)
                Assert.Contains("{""kind"":""key"",""x"":0,""y"":0,""code"":30}", text)
            End Using
        Finally
            socket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
