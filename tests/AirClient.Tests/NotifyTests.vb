Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The notifications' job: the message centre, opened from the main window, lists a phone's notifications by app, and a pushed one appears.</summary>
Public Class NotifyTests
    <Fact>
    Public Sub TheMessageCentreShowsAPhonesNotificationsByAppAndAPushedOne()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(SampleData, data)
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            CType(main.Controls.Find("btnNotify", True)(0), Button).PerformClick()
            Dim page As AirClient.frmNotify = AirClient.frmNotify.Instance
            Dim lst = page.Controls.Find("pnlDevice", True)(0).Controls.OfType(Of ListBox)().First()
            Assert.Equal(2, lst.Items.Count)
            lst.SelectedItem = lst.Items.Cast(Of AirDevice)().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Dim dgv = page.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of Panel)().SelectMany(Function(p) p.Controls.OfType(Of tbDataGridViewEx)()).First()
            WaitFor(Function() dgv.Rows.Count = 1)
            Assert.Equal("Mail", CType(dgv.Rows(0), AirClient.AirDataGridViewRow).tbTitle)
            IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming")).FullName & "/n.json", "{""type"":""notify"",""app"":""Chat"",""title"":""Ann"",""text"":""hi""}")
            WaitFor(Function() dgv.Rows.Count = 2)
            Assert.Equal("Ann hi", CType(dgv.Rows(0), AirClient.AirDataGridViewRow).tbContent)
            main.Close()
        Finally
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
