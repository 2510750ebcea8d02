Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The home page's friends and the tool window's title: the friends listed, a file dropped on a friend, a friend removed; the phone renamed, the window closed.</summary>
Public Class FriendsTests
    ''' <summary>
    ''' Invokes a protected On* handler of Control by name, so the tests can raise input events
    ''' without a real mouse or keyboard.
    ''' </summary>
    Private Shared Sub Raise(ctl As Control, name As String, e As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(ctl, {e})
    End Sub

    <Fact>
    Public Sub TheHomePagesFriendsGetFilesAndAreRemoved()
        WithData(Sub(data)
                     Using home As New AirClient.frmAirMirrorHome(AirClient.FrmMain.Instance)
                         home.Show()
                         ' Switching to the Friends view puts a single frmFriends page in pnlLeft,
                         ' which the test then searches.
                         home.SwitchView(AirClient.frmAirMirrorHome.ViewStyle.Friends)
                         Dim page = home.Controls.Find("pnlLeft", True).Single().Controls.OfType(Of AirClient.frmFriends)().Single()
                         Dim dgv = page.Controls.Find("pnlDgv", True)(0).Controls.OfType(Of tbDataGridViewEx)().First()
                         WaitFor(Function() dgv.Rows.Count = 2)
                         ' The rows must come in this order, Ann then Bob, because later steps
                         ' address them by index.
                         Assert.Equal({"Ann", "Bob"}, dgv.Rows.OfType(Of tbDataGridViewContactRow)().Select(Function(r) r.Value1).ToArray())

                         Dim file As String = IO.Path.Combine(data, "hello.txt")
                         IO.File.WriteAllText(file, "hello")
                         ' The drop point is 5 pixels into the first row, converted to screen
                         ' coordinates, because DragEventArgs carries screen positions.
                         Dim pt As Drawing.Point = dgv.PointToScreen(dgv.GetRowDisplayRectangle(0, False).Location + New Drawing.Size(5, 5))
                         Raise(dgv, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, pt.X, pt.Y, DragDropEffects.Copy, DragDropEffects.Copy))
                         ' A file dropped on Ann must arrive in the Download folder of phone
                         ' A23ANN00001 with its contents intact.
                         Dim sent As String = IO.Path.Combine(data, "phones", "A23ANN00001", "sdcard", "Download", "hello.txt")
                         WaitFor(Function() IO.File.Exists(sent))
                         Assert.Equal("hello", IO.File.ReadAllText(sent))
                         ' Every send pop-up is closed here, so that the next drop opens exactly
                         ' one new pop-up, which Single requires.
                         Application.OpenForms.OfType(Of AirClient.frmSendFilesPopup)().ToList().ForEach(Sub(f) f.Close())

                         ' Bob has no main phone: the pop-up says so.
                         Dim bob As Drawing.Rectangle = dgv.GetRowDisplayRectangle(1, False)
                         pt = dgv.PointToScreen(bob.Location + New Drawing.Size(5, 5))
                         Raise(dgv, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {file}), 0, pt.X, pt.Y, DragDropEffects.Copy, DragDropEffects.Copy))
                         Dim popup = Application.OpenForms.OfType(Of AirClient.frmSendFilesPopup)().Single()
                         ' The task's state is read from the third column of the first row in the
                         ' pop-up's task list.
                         Dim state = Function() CType(popup.Controls.Find("lvwTasks", True)(0), ListView).Items(0).SubItems(2).Text
                         WaitFor(Function() state() = "No such phone")
                         Assert.Equal("No such phone", state())
                         popup.Close()
                         ' The click lands 10 pixels from the grid's right edge, halfway down
                         ' Bob's row. It must remove Bob from the grid and from the friends list
                         ' the server returns.
                         Raise(dgv, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, dgv.ClientSize.Width - 10, bob.Top + bob.Height \ 2, 0))
                         WaitFor(Function() dgv.Rows.Count = 1)
                         Assert.Equal("Ann", dgv.Rows.OfType(Of tbDataGridViewContactRow)().Single().Value1)
                         Assert.Equal({"Ann"}, DesktopCachedData.Instance.AirSocket.LoadFriends().Select(Function(f) f.NickName).ToArray())
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub TheToolWindowRenamesItsPhoneRefusesAnEmptyNameAndCloses()
        WithData(Sub(data)
                     Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("R58M12ABCDE")
                     ' The tab window gets the main window as its owner and the device fetched by
                     ' serial.
                     Dim tab As New AirClient.frmAirTabControl(AirClient.FrmMain.Instance, dev)
                     tab.Show()
                     Dim find = Function(name As String) tab.Controls.Find(name, True).Single()
                     ' A rename clicks Edit, types the name, and presses Enter in the name box.
                     Dim rename = Sub(name As String)
                                      CType(find("btnEdit"), Button).PerformClick()
                                      find("txtEditName").Text = name
                                      Raise(find("txtEditName"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                  End Sub
                     Dim json As String = IO.Path.Combine(data, "phones", "R58M12ABCDE", "device.json")
                     rename("Work phone")
                     WaitFor(Function() tab.Title = "Work phone")
                     ' The new name must reach the phone's device.json and the device object's
                     ' NickName, not only the window title.
                     Assert.Equal("Work phone", CStr(Newtonsoft.Json.Linq.JObject.Parse(IO.File.ReadAllText(json))("name")))
                     Assert.Equal("Work phone", dev.NickName)

                     rename(" ")
                     ' DoEvents lets any pending handling of the blank name run before the test
                     ' asserts that title and file are unchanged.
                     Application.DoEvents()
                     Assert.Equal("Work phone", tab.Title)
                     Assert.Equal("Work phone", CStr(Newtonsoft.Json.Linq.JObject.Parse(IO.File.ReadAllText(json))("name")))

                     CType(find("btnClose"), Button).PerformClick()
                     ' Close hides the window without disposing it, so the test disposes it
                     ' itself.
                     Assert.False(tab.Visible)
                     Assert.False(tab.IsDisposed)
                     tab.Dispose()
                 End Sub)
    End Sub
End Class
