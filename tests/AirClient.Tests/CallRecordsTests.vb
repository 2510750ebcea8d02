Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The call records' job: the page opened from the main window's menu lists the chosen phone's calls; a record is deleted from its row.</summary>
Public Class CallRecordsTests
    <Fact>
    Public Sub ThePageListsTheChosenPhonesCallsAndARecordDeletedThroughItsRowLeavesThePhone()
        ' SampleDataCopy gives this test its own data folder, which the Finally block deletes, so
        ' writing the phone's call file here leaves the shared sample untouched.
        Dim data As String = SampleDataCopy()
        ' Two calls for phone 9A271FFAZ00 are written before the server starts. The date of id 2
        ' is 1000 larger than that of id 1, and the order assertion below expects 5552 before
        ' 5551.
        IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "calls.json"), "[{""id"":1,""number"":""5551"",""type"":2,""date"":1700000000000,""duration"":3},{""id"":2,""number"":""5552"",""type"":2,""date"":1700000001000,""duration"":3}]")
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        ' The socket goes into DesktopCachedData because the main window's pages take their
        ' connection from there.
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            CType(main.Controls.Find("rdoCallRecords", True)(0), RadioButton).Checked = True
            Dim page = main.Controls.Find("pnlMainView", True)(0).Controls.OfType(Of AirClient.frmCallRecords)().First()
            Dim grids = page.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of tbDataGridViewEx)()
            ' Of the page's grids, the one flagged IsAllRecord is the combined list. Rows arrive
            ' asynchronously, so the test polls until at least three are present.
            Dim dgvMain = grids.First(Function(g) g.IsAllRecord)
            WaitFor(Function() dgvMain.Rows.Count >= 3)
            Dim titles = dgvMain.Rows.Cast(Of AirClient.tbDataGridViewCallRecordsRow)().Select(Function(r) r.tbTitle).ToList()
            Assert.Equal(3, titles.Count)
            Assert.Contains("+15550199", titles)

            ' Another phone chosen in the main window: its own calls, in front, filling the page (chosen while the stand-in is stopped, once it is back).
            Dim phones = CType(main.Controls.Find("lvDevices", True)(0), ListView)
            ' The helper selects the list item whose AirDevice tag has the given serial, which is
            ' how the main window learns which phone is chosen.
            Dim choose = Sub(serial As String) phones.Items.Cast(Of ListViewItem)().First(Function(i) CType(i.Tag, AirDevice).SerialNumber = serial).Selected = True
            ' With the server stopped, choosing the phone makes its load fail. The one-second wait
            ' gives that failure time to surface before the server returns on the same port.
            server.Stop()
            choose("9A271FFAZ00")
            Dim stopped As Stopwatch = Stopwatch.StartNew()
            WaitFor(Function() stopped.ElapsedMilliseconds > 1000)
            server = New PhoneServer(New Uri(url).Port, data)
            server.Start()
            ' Choosing another phone and then this one again makes the page load 9A271FFAZ00
            ' afresh, now with the server reachable.
            choose("R58M12ABCDE")
            choose("9A271FFAZ00")
            Dim dgv = grids.First(Function(g) g.DeviceInfo.SerialNumber = "9A271FFAZ00")
            WaitFor(Function() dgv.Rows.Count = 2)
            Assert.Equal({"5552", "5551"}, dgv.Rows.Cast(Of AirClient.tbDataGridViewCallRecordsRow)().Select(Function(r) r.tbTitle))
            ' Controls(0) is the front of the z-order, so this asserts that the chosen phone's
            ' grid is in front.
            Assert.Same(dgv, dgv.Parent.Controls(0))
            Assert.InRange(dgv.Height, 300, 2000)

            ' Clicks on the chosen second row delete nothing and open no edit box; one on its delete area (under its time) deletes it.
            dgv.Rows(1).Selected = True
            ' Each simulated click lands 40 pixels below the top edge of the second row.
            Dim top As Integer = dgv.GetRowDisplayRectangle(1, False).Top
            Dim click = Sub(x As Integer)
                            For Each name In {"OnMouseMove", "OnMouseDown", "OnMouseUp"}
                                ' The protected move, down and up handlers are invoked in order,
                                ' which is the sequence a real left click produces.
                                GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dgv, {New MouseEventArgs(MouseButtons.Left, 1, x, top + 40, 0)})
                            Next
                        End Sub
            ' Two clicks at x = 100 on the already-selected row must neither delete it nor start
            ' editing a cell.
            click(100)
            click(100)
            Dim sw As Stopwatch = Stopwatch.StartNew()
            WaitFor(Function() sw.ElapsedMilliseconds > 1000)
            Assert.Equal(2, dgv.Rows.Count)
            Assert.False(dgv.IsCurrentCellInEditMode)
            ' A click at x = 556 falls in the row's delete area. The deletion must shrink the grid
            ' to one row and remove id 1 from the phone's own file.
            click(556)
            WaitFor(Function() dgv.Rows.Count = 1)
            Assert.Equal("5552", CType(dgv.Rows(0), AirClient.tbDataGridViewCallRecordsRow).tbTitle)
            Assert.DoesNotContain("5551", IO.File.ReadAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "calls.json")))
            main.Close()
        Finally
            ' Stopping the server and removing the data copy run even when an assertion fails.
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
