Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>Mirroring's job: chosen in the phone's tool window, the mirroring window shows the phone's screen, fetched from the phone stand-in;
''' a click or drag on the picture reaches the phone at the pixel under it (off the picture nothing), a typed key only the phone, the toolbar's
''' screenshot, its menu, Listening and Input reach the PC folder, the clipboard, the phone and the keyboard tab.</summary>
Public Class MirrorTests
    <Fact>
    Public Sub TheMirrorWindowShowsThePhonesScreen()
        Dim data As String = SampleDataCopy()
        Dim log = IO.Path.Combine(data, "phones", "9A271FFAZ00", "log.txt")
        IO.File.Delete(log)
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        Dim shots = Function() IO.Directory.GetFiles(AirClient.RegistryHelper.PCImagePath, "Screenshot_*.png")
        Dim socket As New AirSocket(url)
        DesktopCachedData.Instance.AirSocket = socket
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
                Dim button = Function(name As String) CType(mirror.Controls.Find(name, True)(0), Button)
                Dim invoke = Function(c As Control, name As String, arg As Object) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {arg})
                Dim mouse = Sub(name As String, x As Integer, y As Integer) invoke(pb, name, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
                ' The picture is scaled into the box, as high as it, centred: a click in the middle, one on the bar beside it (nothing sent),
                ' then a drag from the picture's bottom to the middle, released off it at its nearest edge.
                mouse("OnMouseDown", pb.Width \ 2, pb.Height \ 2) : mouse("OnMouseUp", pb.Width \ 2, pb.Height \ 2)
                mouse("OnMouseDown", 0, 0) : mouse("OnMouseUp", 0, 0)
                mouse("OnMouseDown", pb.Width \ 2, pb.Height - 1) : mouse("OnMouseMove", pb.Width \ 2, pb.Height \ 2) : mouse("OnMouseUp", pb.Width - 1, 0)
                ' Space with the screenshot button focused: its key-down goes to the phone, its key-up clicks nothing.
                IO.Directory.CreateDirectory(AirClient.RegistryHelper.PCImagePath)
                Dim before = shots().Length
                button("btnScreenshot").Focus()
                GetType(AirClient.ucAirMirrorControl).GetMethod("ProcessCmdKey", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(mirror, {New Message(), Keys.Space})
                invoke(button("btnScreenshot"), "WndProc", Message.Create(button("btnScreenshot").Handle, &H101, New IntPtr(Keys.Space), IntPtr.Zero))
                Assert.Equal(before, shots().Length)
                button("btnScreenshot").PerformClick()
                Assert.Equal(before + 1, shots().Length)
                IO.File.Delete(shots().Max())
                Clipboard.Clear()
                CType(GetType(AirClient.ucAirMirrorControl).GetProperty("smiSaveToClip", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(mirror), ToolStripMenuItem).PerformClick()
                Assert.True(Clipboard.ContainsImage())
                ' Read while the stand-in may still append to it: a plain read would make its append fail and drop the key.
                WaitFor(Function()
                            If Not IO.File.Exists(log) Then Return False
                            Using r As New IO.StreamReader(New IO.FileStream(log, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
                                Return r.ReadToEnd().Contains("""code"":62")
                            End Using
                        End Function)
                button("btnListening").PerformClick()
                button("btnInput").PerformClick()
                Assert.Equal(AirClient.AirTabControlButtonType.AirIME, host.SelectedTabType)
                WaitFor(Function() pnlMain.Controls.OfType(Of AirClient.ucAirIme)().Single().Controls.OfType(Of AirClient.ucAirImeInput)().Any(Function(c) c.Visible))
                Assert.Equal({"input {""kind"":""touch"",""x"":45,""y"":80,""code"":0}", "input {""kind"":""touch"",""x"":45,""y"":80,""code"":1}",
                              "input {""kind"":""touch"",""x"":45,""y"":159,""code"":0}", "input {""kind"":""touch"",""x"":45,""y"":80,""code"":2}",
                              "input {""kind"":""touch"",""x"":89,""y"":0,""code"":1}",
                              "input {""kind"":""key"",""x"":0,""y"":0,""code"":62}", "listen on", "ime on"}, IO.File.ReadAllLines(log).Select(Function(l) l.Substring(20)))
            End Using
        Finally
            socket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
