Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The phone files' job: the browser lists the phone's folders, downloads a file through the transfer list, makes and deletes folders on the phone, refuses a name that is taken, and shows what the phone holds when a file or folder has gone from it, or what it showed when the phone is out of reach.</summary>
Public Class FileTests
    <Fact>
    Public Sub TheFileBrowserListsAFolderAndDownloadsAFile()
        Dim data As String = SampleData
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using frm As New AirClient.frmAndroidFile(Nothing, dev)
                frm.Show()
                Dim tree As TreeView = frm.Controls.OfType(Of TreeView)().First()
                Dim lvw As ListView = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of ListView)()).First()
                Assert.Contains("Download", tree.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                tree.SelectedNode = tree.Nodes(0).Nodes("/Download")
                Dim item As ListViewItem = lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "readme.txt")
                item.Selected = True
                Dim target As String = IO.Path.Combine(AirClient.RegistryHelper.PCDownloadPath, "readme.txt")
                IO.File.Delete(target)
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lvw, {EventArgs.Empty})
                Dim expected As Byte() = IO.File.ReadAllBytes(IO.Path.Combine(data, "phones", dev.SerialNumber, "sdcard", "Download", "readme.txt"))
                WaitFor(Function() IO.File.Exists(target) AndAlso New IO.FileInfo(target).Length = expected.Length)
                Assert.Equal(expected, IO.File.ReadAllBytes(target))
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub TheFileBrowserMakesAndDeletesAFolderOnThePhoneAndGoesUp()
        Dim server As PhoneServer = Nothing
        Dim data As String = SampleDataCopy()
        Dim url As String = StartPhone(server, data)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Dim folder As String = IO.Path.Combine(data, "phones", dev.SerialNumber, "sdcard", "Download", "Holiday")
            Using frm As New AirClient.frmAndroidFile(Nothing, dev)
                frm.Show()
                Dim tree As TreeView = frm.Controls.OfType(Of TreeView)().First()
                Dim lvw As ListView = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of ListView)()).First()
                Dim button = Function(text As String) frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of Button)()).First(Function(b) b.Text = text)
                Dim rename = Sub(item As String, label As String)
                                 If item Is Nothing Then button("New folder").PerformClick() Else lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = item).BeginEdit()
                                 ' Mono's list keeps the label's edit box in its item area.
                                 Dim items As Object = GetType(ListView).GetField("item_control", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(lvw)
                                 Dim box As TextBox = items.GetType().GetField("edit_text_box", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(items)
                                 box.Text = label
                                 GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyEventArgs(Keys.Return)})
                             End Sub
                Dim edit = Sub(label As String) rename(Nothing, label)
                tree.SelectedNode = tree.Nodes(0).Nodes("/Download")
                Dim count As Integer = lvw.Items.Count
                edit("")
                Assert.Equal(count, lvw.Items.Count)
                edit("Holiday")
                Assert.True(IO.Directory.Exists(folder))
                Assert.Contains("Holiday", tree.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                ' A name that a file beside it has is refused (a rename, a new folder): nothing on the phone changes.
                rename("Holiday", "readme.txt")
                edit("readme.txt")
                Assert.True(IO.Directory.Exists(folder))
                Assert.Equal("A file on the Pixel.", IO.File.ReadAllText(IO.Path.Combine(folder, "..", "readme.txt")).Trim())
                Assert.Contains("Holiday", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))

                lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Holiday").Selected = True
                button("Delete").PerformClick()
                Assert.False(IO.Directory.Exists(folder))
                Assert.DoesNotContain("Holiday", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                ' A file or folder gone from the phone since it was listed, renamed, clicked in the tree or exported: the page shows what the phone holds.
                IO.File.WriteAllText(folder & ".txt", "x")
                edit("Holiday")
                IO.File.Delete(folder & ".txt")
                rename("Holiday.txt", "Trip.txt")
                Assert.DoesNotContain("Holiday.txt", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                IO.Directory.Delete(folder)
                tree.SelectedNode = tree.SelectedNode.Nodes("/Download/Holiday")
                Assert.Equal("/Download", tree.SelectedNode.Name)
                Assert.DoesNotContain("Holiday", tree.SelectedNode.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                edit("Holiday")
                IO.Directory.Delete(folder)
                lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Holiday").Selected = True
                button("Export").PerformClick()
                Assert.DoesNotContain("Holiday", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                button("Up").PerformClick()
                Assert.Same(tree.Nodes(0), tree.SelectedNode)
                ' A file of over 2 GB, which the upload cannot read whole, leaves the page; so does the phone out of reach:
                ' a folder clicked, a folder deleted, exported or made, a file uploaded each ask the phone, and the page stays as it was.
                Dim upload = Sub(file As String) frm.GetType().GetMethod("UploadFiles", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {New String() {file}})
                Dim huge As String = IO.Path.GetTempFileName()
                Using fs As New IO.FileStream(huge, IO.FileMode.Open)
                    fs.SetLength(2200L * 1024 * 1024)
                End Using
                upload(huge)
                IO.File.Delete(huge)
                server.Stop()
                tree.SelectedNode = tree.Nodes(0).Nodes("/Download")
                Assert.Equal("/Download", tree.SelectedNode.Name)
                lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "DCIM").Selected = True
                button("Delete").PerformClick()
                button("Export").PerformClick()
                upload(GetType(FileTests).Assembly.Location)
                Dim listed As Integer = lvw.Items.Count
                edit("Trip")
                Assert.Equal(listed, lvw.Items.Count)
                Assert.Contains("DCIM", lvw.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                ' So does the phone taken off the account, which refuses a folder clicked, deleted or made.
                server = New PhoneServer(New Uri(url).Port, data)
                server.Start()
                IO.Directory.Delete(IO.Path.Combine(data, "phones", dev.SerialNumber), True)
                tree.SelectedNode = tree.Nodes(0)
                button("Delete").PerformClick()
                edit("Trip")
                Assert.Equal(listed, lvw.Items.Count)
            End Using
        Finally
            socket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
