Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The tool window's job: a tab clicked shows its tool; closing a tab takes it and its tool away; closing the window hides it.</summary>
Public Class TabTests
    <Fact>
    Public Sub ATabClickedShowsItsToolAndClosingItTakesItAway()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New AirClient.frmAirTabControl(Nothing, dev)
                host.Show()
                Dim strip = CType(host.Controls("atcTabControl"), AirClient.AirTabControl)
                ' Signs in, takes phone 9A271FFAZ00 and drives the tab strip with synthetic mouse
                ' events. Selecting a tab, switching tools from inside one, closing a tab and
                ' closing the window are all checked on one host.
                Dim click = Sub(r As Rectangle)
                                ' The point is the centre of the rectangle with integer halves.
                                ' For example, a tab at (10, 0) sized 80 by 24 is pressed at (50,
                                ' 12).
                                Dim e As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
                                ' OnMouseDown and OnMouseUp are protected, so reflection calls
                                ' them directly. The strip gets a press and a release at the same
                                ' point, with no cursor and no message loop.
                                GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(strip, {e})
                                GetType(Control).GetMethod("OnMouseUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(strip, {e})
                            End Sub
                click(strip.AddButton(AirClient.AirTabControlButtonType.FileManagment).Rectangle)
                ' The test depends on the button that AddButton returns for FileManagment becoming
                ' the host's selected tab when clicked.
                Assert.Equal(AirClient.AirTabControlButtonType.FileManagment, host.SelectedTabType)
                ' Single shows that the file tool is one frmAndroidFile placed in
                ' pnlFileManagement.
                Assert.Single(host.Controls("pnlFileManagement").Controls.OfType(Of AirClient.frmAndroidFile)())

                click(strip.AddButton(AirClient.AirTabControlButtonType.Select).Rectangle)
                Dim pnlMain As Control = host.Controls("pnlMain")
                ' The Select tab's chooser in pnlMain switches the host to Mirror through its
                ' btnAirMirror button.
                CType(pnlMain.Controls.OfType(Of AirClient.ucImeMirrorSelect)().Single().Controls("btnAirMirror"), Button).PerformClick()
                Assert.Equal(AirClient.AirTabControlButtonType.Mirror, host.SelectedTabType)
                ' AddButton is called again for Mirror while that tab is already open. Its
                ' CloseRectangle must close that tab, as the next check shows.
                click(strip.AddButton(AirClient.AirTabControlButtonType.Mirror).CloseRectangle)
                Assert.False(strip.HaveButton(AirClient.AirTabControlButtonType.Mirror))
                Assert.Equal(AirClient.AirTabControlButtonType.Select, host.SelectedTabType)
                ' Selection falls back to Select, and no frmVNC is left in pnlMain once its tab is
                ' closed.
                Assert.Empty(pnlMain.Controls.OfType(Of AirClient.frmVNC)())

                ' The user's close only hides the window; the program's exit is not held up by it.
                Dim closing = Function(reason As CloseReason)
                                  ' Cancel starts as False, so a True result means the host's
                                  ' handler set it.
                                  Dim e As New FormClosingEventArgs(reason, False)
                                  ' OnFormClosing is called directly, so no real close happens and
                                  ' the host stays usable until the Using block ends.
                                  GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(host, {e})
                                  Return e.Cancel
                              End Function
                Assert.True(closing(CloseReason.UserClosing))
                Assert.False(host.Visible)
                Assert.False(closing(CloseReason.ApplicationExitCall))
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
