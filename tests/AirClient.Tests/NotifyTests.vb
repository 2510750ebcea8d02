Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The notifications' job: the message centre, opened from the main window, lists a phone's notifications by app, and a pushed one appears, once also in a centre opened again; a list that comes after the centre closed is dropped.</summary>
Public Class NotifyTests
    <Fact>
    Public Sub TheMessageCentreShowsAPhonesNotificationsByAppAndAPushedOne()
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            ' The phone lists Calendar's before Mail's, and Mail's newest before its older one.
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "notifications.json"), "[{""id"":""1"",""app"":""Calendar"",""title"":""Cal"",""time"":3},{""id"":""2"",""app"":""Mail"",""title"":""new"",""time"":2},{""id"":""3"",""app"":""Mail"",""title"":""old"",""time"":1}]")
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            CType(main.Controls.Find("btnNotify", True)(0), Button).PerformClick()
            Dim page As AirClient.frmNotify = AirClient.frmNotify.Instance
            Dim lst = page.Controls.Find("pnlDevice", True)(0).Controls.OfType(Of ListBox)().First()
            Assert.Equal(2, lst.Items.Count)
            ' It opens on the main window's phone, not on the hint to install the app.
            Assert.False(page.Controls.Find("UcGuidanceBindingDevice1", True)(0).Visible)
            lst.SelectedItem = lst.Items.Cast(Of AirDevice)().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Dim dgv = page.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of tbDataGridViewEx)()).First()
            WaitFor(Function() dgv.Rows.Count = 2)
            Assert.Equal("Calendar", CType(dgv.Rows(0), AirClient.AirDataGridViewRow).tbTitle)
            Assert.Equal("new ", CType(dgv.Rows(1), AirClient.AirDataGridViewRow).tbContent)
            IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming")).FullName & "/n.json", "{""type"":""notify"",""app"":""Chat"",""title"":""Ann"",""text"":""hi""}")
            WaitFor(Function() dgv.Rows.Count = 3)
            Assert.Equal("Ann hi", CType(dgv.Rows(0), AirClient.AirDataGridViewRow).tbContent)
            ' The other phone chosen: this phone's rows leave the page, and Clear does not act on the app chosen here.
            dgv.Rows(0).Selected = True
            lst.SelectedItem = lst.Items.Cast(Of AirDevice)().First(Function(d) d.SerialNumber = "R58M12ABCDE")
            Assert.Null(dgv.Parent.Parent)
            Assert.False(page.Controls.Find("pnlTool", True)(0).Controls("btnRemove").Enabled)
            ' Its list loaded before the centre closes (a later one would reach the next test's centre).
            Dim other = CType(AirClient.frmMsgCenter.Instance.GetDGVPanel(CType(lst.SelectedItem, AirDevice).MModelKey).Controls(0), tbDataGridViewEx)
            WaitFor(Function() other.Rows.Count = 1)
            AirClient.frmMsgCenter.Instance.Close()
            main.Close()
        Finally
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    <Fact>
    Public Sub AChosenAppsNotificationsAreReadAndClearTakesThemOffThePhone()
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            main.Show()
            ' The centre closed with its × (its list loaded) and opened again.
            Dim btn = CType(main.Controls.Find("btnNotify", True)(0), Button)
            btn.PerformClick()
            Dim first = AirClient.frmMsgCenter.Instance.GetDGVPanel(DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("R58M12ABCDE").MModelKey).Controls(0)
            WaitFor(Function() CType(first, tbDataGridViewEx).Rows.Count = 1)
            AirClient.frmMsgCenter.Instance.Close()
            ' A list that comes after the centre closed (a slow phone) is dropped, and the program goes on.
            GetType(AirClient.frmNotify).GetMethod("ThreadGetNotify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(AirClient.frmNotify.Instance, {DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("R58M12ABCDE")})
            btn.PerformClick()
            Dim page As AirClient.frmNotify = AirClient.frmNotify.Instance
            Dim lst = page.Controls.Find("pnlDevice", True)(0).Controls.OfType(Of ListBox)().First()
            lst.SelectedItem = lst.Items.Cast(Of AirDevice)().First(Function(d) d.SerialNumber = "R58M12ABCDE")
            Dim dgv = CType(AirClient.frmMsgCenter.Instance.GetDGVPanel(CType(lst.SelectedItem, AirDevice).MModelKey).Controls(0), tbDataGridViewEx)
            WaitFor(Function() dgv.Rows.Count = 1)
            Dim row = CType(dgv.Rows(0), AirClient.AirDataGridViewRow)
            Assert.Equal(1, row.tbBadgeNumber)
            row.Selected = True
            Assert.Equal(0, row.tbBadgeNumber)
            Assert.Equal("0", AirClient.frmMsgCenter.Instance.Controls.Find("lblUnread", True)(0).Text)
            CType(page.Controls.Find("pnlTool", True)(0).Controls("btnRemove"), Button).PerformClick()
            WaitFor(Function() dgv.Rows.Count = 0)
            Assert.Equal(0, dgv.Rows.Count)
            Assert.Empty(Newtonsoft.Json.Linq.JArray.Parse(IO.File.ReadAllText(IO.Path.Combine(data, "phones", "R58M12ABCDE", "notifications.json"))))
            ' A push reaches the centre opened again once: listed once, counted once.
            IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", "R58M12ABCDE", "incoming")).FullName & "/n.json", "{""type"":""notify"",""app"":""Chat"",""title"":""Bob"",""text"":""hi""}")
            WaitFor(Function() dgv.Rows.Count = 1)
            Dim sw As Stopwatch = Stopwatch.StartNew()
            WaitFor(Function() sw.ElapsedMilliseconds > 1000)
            row = CType(dgv.Rows(0), AirClient.AirDataGridViewRow)
            Assert.Equal(1, row.tbBadgeNumber)
            Assert.Single(CType(row.Tag, AirAppInfo).Notifies)
            ' The list of a phone taken off the account while the centre lists it is not had, and the program goes on.
            Dim gone = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevice("9A271FFAZ00")
            IO.Directory.Delete(IO.Path.Combine(data, "phones", "9A271FFAZ00"), True)
            WaitFor(Function() DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().Count = 1)
            GetType(AirClient.frmNotify).GetMethod("ThreadGetNotify", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, {gone})
        Finally
            AirClient.frmMsgCenter.Instance.Close()
            main.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
