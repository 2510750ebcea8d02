Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.CoreFoundation

''' <summary>The transfer list's job: a download shows its progress, and its cancel button stops it and removes the partial file; a failed one stays, as Failed.</summary>
Public Class TransferListTests
    <Fact>
    Public Sub ARunningDownloadShowsItsProgressAndCancelStopsItAndRemovesThePartialFile()
        Dim server As PhoneServer = Nothing
        Dim socket As New AirSocket(StartPhone(server))
        ' A source that sends a quarter of the file and then holds the transfer open.
        Dim source As New TcpListener(IPAddress.Loopback, 0)
        ' Port 0 lets the system pick a free port. The URL later reads that port back from
        ' LocalEndpoint.
        source.Start()
        ' The sender thread keeps the connection open until this event is set in the Finally
        ' block, or for at most 10000 ms.
        Dim release As New Threading.ManualResetEvent(False)
        Dim sender As New Threading.Thread(Sub()
                                               Using client As TcpClient = source.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                                                   ' Up to 4096 bytes of the request are read and not
                                                   ' parsed. They are read only so the reply follows
                                                   ' the request.
                                                   stream.Read(New Byte(4095) {}, 0, 4096)
                                                   Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Length: 4194304" & vbCrLf & vbCrLf)
                                                   stream.Write(head, 0, head.Length)
                                                   ' A header of 4194304 bytes (4 MiB) is followed by
                                                   ' only 1048576 bytes (1 MiB). That is 1/4 of the
                                                   ' file, which gives the progress of 25 the test
                                                   ' waits for.
                                                   stream.Write(New Byte(1048575) {}, 0, 1048576)
                                                   release.WaitOne(10000)
                                               End Using
                                           End Sub) With {.IsBackground = True}
        sender.Start()
        Dim target As String = IO.Path.Combine(IO.Path.GetTempPath(), "transfer-test.bin")
        ' The fixed name is deleted first, so the later Exists checks describe this run only.
        IO.File.Delete(target)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using frm As New AirClient.frmAndroidFile(Nothing, dev)
                frm.Show()
                ' The transfer list is a frmDownloading inside one of the file window's panels.
                ' Single also checks that there is exactly one.
                Dim list As AirClient.frmDownloading = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of AirClient.frmDownloading)()).Single()
                Dim dgv As DataGridView = list.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of DataGridView)()).Single()
                ' The download is queued directly on the MultiThreadDownload instance and points
                ' at the local listener, not at the phone.
                MultiThreadDownload.GetInstance().Add(New List(Of MultiThreadDownloadItemInfo) From {New MultiThreadDownloadItemInfo("http://127.0.0.1:" & CType(source.LocalEndpoint, IPEndPoint).Port & "/f", target)})
                ' The wait ends when there is exactly one row and the ProgressBar stored in its
                ' progress cell reads 25.
                WaitFor(Function() dgv.RowCount = 1 AndAlso CType(dgv.Rows(0).Cells("progress").Value, ProgressBar).Value = 25)
                Assert.Equal(25, CType(dgv.Rows(0).Cells("progress").Value, ProgressBar).Value)
                ' The partial file is already on disk while the sender holds the transfer open.
                Assert.True(IO.File.Exists(target))

                Dim cell As Integer = dgv.Columns("progress").Index
                Dim cancel = Sub()
                                 ' Mouse enter is raised on the progress cell of row 0 before the
                                 ' click. The cell sees a hover before it is pressed.
                                 GetType(DataGridView).GetMethod("OnCellMouseEnter", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellEventArgs(cell, 0)})
                                 ' The click lands 15 px in from the cell's right edge at half its
                                 ' height. For a 200 by 30 cell that is (185, 15), where the test
                                 ' expects the cancel button.
                                 Dim size As Size = dgv.GetCellDisplayRectangle(cell, 0, False).Size
                                 GetType(DataGridView).GetMethod("OnCellMouseClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(dgv, {New DataGridViewCellMouseEventArgs(cell, 0, size.Width - 15, size.Height \ 2, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))})
                             End Sub
                cancel()
                WaitFor(Function() Not IO.File.Exists(target))
                Assert.False(IO.File.Exists(target))
                ' No item is left in the downloader's list after the cancel.
                Assert.Empty(MultiThreadDownload.GetInstance().mListItem)
                ' The row is kept, and its Status reads Paused rather than being removed.
                Assert.Equal("Paused", dgv.Rows(0).Cells("Status").Value)
                ' Start takes a cancelled transfer up again.
                list.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of Button)()).First(Function(b) b.Text = "Start").PerformClick()
                ' Start puts the item back into the downloader's list. It is then cancelled again
                ' so nothing keeps running after the test.
                Assert.NotEmpty(MultiThreadDownload.GetInstance().mListItem)
                cancel()
            End Using
        Finally
            ' The event is released first so the sender thread can leave its Using block before
            ' the listener stops.
            release.Set()
            source.Stop()
            socket.Close()
            server.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub AFailedDownloadKeepsItsRowAsFailed()
        Dim server As PhoneServer = Nothing
        Dim socket As New AirSocket(StartPhone(server))
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using frm As New AirClient.frmAndroidFile(Nothing, dev)
                frm.Show()
                Dim list As AirClient.frmDownloading = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of AirClient.frmDownloading)()).Single()
                Dim dgv As DataGridView = list.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of DataGridView)()).Single()
                Dim tree As TreeView = frm.Controls.OfType(Of TreeView)().First()
                Dim lvw As ListView = frm.Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of ListView)()).First()
                ' A file removed on the phone after it was listed, then opened.
                Dim gone As String = IO.Path.Combine(SampleData, "phones", dev.SerialNumber, "sdcard", "Download", "gone.txt")
                ' The file is written before the folder is selected so the listing includes it. It
                ' is deleted afterwards, so the download asks for a file that no longer exists.
                IO.File.WriteAllText(gone, "x")
                tree.SelectedNode = tree.Nodes(0).Nodes("/Download")
                IO.File.Delete(gone)
                lvw.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "gone.txt").Selected = True
                ' OnDoubleClick is protected, so reflection raises it on the list view to start
                ' the download of the selected item.
                GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(lvw, {EventArgs.Empty})
                ' The wait ends when there is one row with Failed status. The assertions that
                ' follow check that the row stays.
                WaitFor(Function() dgv.RowCount = 1 AndAlso "Failed".Equals(dgv.Rows(0).Cells("Status").Value))
                Assert.Equal(1, dgv.RowCount)
                Assert.Equal("Failed", dgv.Rows(0).Cells("Status").Value)
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
