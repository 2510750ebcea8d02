Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The tool window's phone call job: a number typed on the dial pad and Call reaches the phone; a batch dials its numbers one call after another, pauses and resumes; a number sent to the tab opens the phone's call history.</summary>
Public Class PhoneCallTests
    <Fact>
    Public Sub ANumberDialledReachesThePhoneAndIsListedAndABatchDialsEachNumberAfterTheLastCallEnded()
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New AirClient.frmAirTabControl(main, dev)
                host.Show()
                host.ShowPhoneCall(Nothing, Nothing)
                Dim page = host.Controls("pnlPhoneCall").Controls.OfType(Of AirClient.frmPhoneCall)().Single()
                For Each name In {"btn5", "btn5", "btn0", "btn1", "btnCall"}
                    CType(page.Controls.Find(name, True)(0), Button).PerformClick()
                Next
                Dim calls = Function() dev.GetCallLog(50).CallInfos.Select(Function(c) c.PhoneNumber).ToList()
                Assert.Contains("5501", calls())
                Assert.Equal("5501", page.Controls.Find("pnlHistory", True)(0).Controls.OfType(Of DataGridView)().Single().Rows(0).Cells(0).Value)

                ' Three numbers through the batch's buttons: the phone's word that a call ended lets the next one go; a pause holds it.
                main.Show()
                server.DialSeconds = 1
                Dim batch = CType(page.Controls.Find("ucBatchCall", True)(0), AirClient.ucBatchCall)
                Dim rows = batch.Controls.Find("pnlMain", True)(0).Controls.OfType(Of DataGridView)().Single().Rows
                Dim button = Function(name As String) CType(batch.Controls.Find(name, True)(0), Button)
                For Each n In {"5502", "5503", "5504"}
                    batch.AddNumber(n)
                Next
                ' A row clicked puts its number into the dial box.
                GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(rows(1).DataGridView, {New DataGridViewCellMouseEventArgs(0, 1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                Assert.Equal("5503", page.Controls.Find("txtCurrent", True)(0).Text)
                button("btnStart").PerformClick()
                button("btnPause").PerformClick()
                WaitFor(Function() "EndCall".Equals(rows(0).Cells(1).Value))
                Dim sw As Stopwatch = Stopwatch.StartNew()
                WaitFor(Function() sw.ElapsedMilliseconds > 500)
                Assert.Equal("", rows(1).Cells(1).Value)
                button("btnStart").PerformClick()
                WaitFor(Function() button("btnStart").Visible)
                Assert.Equal({"EndCall", "EndCall", "EndCall"}, rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(1).Value))
                Assert.Equal({"5504", "5503", "5502"}, calls().Take(3))
                Assert.Equal("Call ended", page.Controls.Find("lblTip", True)(0).Text)

                ' A number sent to the tab (a contact's Call) opens the call history window: this phone's calls, closed by its ×.
                host.ShowPhoneCall(Nothing, "5505")
                Assert.Equal({"5505", "5501"}, page.Controls.Find("pnlHistory", True)(0).Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(0).Value))
                Dim history = Application.OpenForms.OfType(Of AirClient.frmCallMessageRecord)().Last()
                Dim dgvHistory = history.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of quameVik.Components.tbDataGridViewEx)().First(Function(g) g.DeviceInfo.SerialNumber = dev.SerialNumber)
                WaitFor(Function() dgvHistory.Rows.Count > 0)
                Assert.Contains("5504", dgvHistory.Rows.Cast(Of AirClient.tbDataGridViewCallRecordsRow)().Select(Function(r) r.tbTitle))
                history.Controls.OfType(Of Button)().Single().PerformClick()
                Assert.True(history.IsDisposed)
            End Using
            ' The other phone (its contacts never read) not answering: its call fails on the calling panel, the window stays.
            server.Stop()
            Using host As New AirClient.frmAirTabControl(main, DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("R58M12ABCDE"))
                host.Show()
                host.ShowPhoneCall(Nothing, Nothing)
                Dim page = host.Controls("pnlPhoneCall").Controls.OfType(Of AirClient.frmPhoneCall)().Single()
                For Each name In {"btn5", "btnCall"}
                    CType(page.Controls.Find(name, True)(0), Button).PerformClick()
                Next
                Assert.StartsWith("Call failed", page.Controls.Find("lblTip", True)(0).Text)
            End Using
            main.Close()
        Finally
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
