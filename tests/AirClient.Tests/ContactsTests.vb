Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The contacts' job: the page opened from the main menu lists the main phone's contacts, shows the chosen one and follows a contact saved on the phone.</summary>
Public Class ContactsTests
    <Fact>
    Public Sub TheContactsPageListsShowsAndFollowsTheMainPhonesContacts()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Dim id As String = Nothing
        Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            main.Show()
            CType(main.Controls.Find("rdoContacts", True)(0), RadioButton).Checked = True
            Dim page = main.Controls.Find("pnlMainView", True)(0).Controls.OfType(Of AirClient.frmContacts)().First()
            Dim dgv = page.Controls.Find("pnlGroups", True)(0).Controls.OfType(Of tbDataGridViewEx)().First(Function(g) g.DeviceInfo Is main.DeviceNow)
            Dim count = dgv.DeviceInfo.GetAllContacts().Count
            WaitFor(Function() dgv.Rows.Count = count AndAlso count > 0)
            dgv.Rows(0).Selected = True
            Dim wb = page.Controls.Find("pnlContainer", True)(0).Controls.OfType(Of tbWebBrowserEx)().First()
            Assert.True(wb.Visible)
            id = dgv.DeviceInfo.SaveContact(Newtonsoft.Json.Linq.JObject.Parse("{""full_name"":""Zed Test"",""phone_items"":[{""label"":""phone_type_0"",""value"":""+15550999""}]}"))
            WaitFor(Function() dgv.Rows.Count = count + 1)
            Assert.Contains("Zed Test", dgv.Rows(count).Cells(0).Value.ToString())
        Finally
            If id IsNot Nothing Then main.DeviceNow.DeleteContact(id)
            main.Close()
            server.Stop()
        End Try
    End Sub
End Class
