Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The contacts' job: the page opened from the main menu lists the main phone's contacts beside the chosen one's page, follows a contact saved on the phone, filters by the search text, shows the chosen one's numbers with their labels, emails, addresses and groups, and the page's Call reaches the phone with the contact's number.</summary>
Public Class ContactsTests
    <Fact>
    Public Sub TheContactsPageListsShowsFiltersAndCallsTheMainPhonesContacts()
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        ' The main window is fetched before Try so that the Finally block can close it in every
        ' case.
        Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            main.Show()
            CType(main.Controls.Find("rdoContacts", True)(0), RadioButton).Checked = True
            Dim page = main.Controls.Find("pnlMainView", True)(0).Controls.OfType(Of AirClient.frmContacts)().First()
            ' Among the grids in pnlGroups, the test takes the one bound to main.DeviceNow, the
            ' phone the main window currently treats as chosen.
            Dim dgv = page.Controls.Find("pnlGroups", True)(0).Controls.OfType(Of tbDataGridViewEx)().First(Function(g) g.DeviceInfo Is main.DeviceNow)
            Dim count = dgv.DeviceInfo.GetAllContacts().Count
            ' The wait requires every contact the phone reports and at least one, so an empty list
            ' cannot pass.
            WaitFor(Function() dgv.Rows.Count = count AndAlso count > 0)
            dgv.Rows(0).Selected = True
            Dim wb = page.Controls.Find("pnlContainer", True)(0).Controls.OfType(Of tbWebBrowserEx)().First()
            ' The browser panel must be visible, to the right of the grid's container, and at
            ' least as wide as the grid.
            Assert.True(wb.Visible AndAlso wb.Left >= dgv.Parent.Right AndAlso wb.Width >= dgv.Width)

            ' The script bridge receives the same pipe-separated Type and Message pair the page's
            ' HTML would send. The call then has to appear among the phone's last 50 call-log
            ' entries.
            CType(wb.ObjectForScripting, tbWebBrowser.ScriptBridge).NewMessage("Type=Call|Message=+15550101")
            WaitFor(Function() dgv.DeviceInfo.GetCallLog(50).CallInfos.Any(Function(c) c.PhoneNumber = "+15550101"))
            Assert.Contains("+15550101", dgv.DeviceInfo.GetCallLog(50).CallInfos.Select(Function(c) c.PhoneNumber))

            ' The contact is saved on the phone directly, not through the page, so the new row at
            ' index count proves the grid follows changes on the phone.
            dgv.DeviceInfo.SaveContact(Newtonsoft.Json.Linq.JObject.Parse("{""full_name"":""Zed Test"",""phone_items"":[{""label"":""phone_type_0"",""value"":""+15550999""}],""email_items"":[{""label"":""email_type_1"",""value"":""zed@example.com""}]," &
                """address_items"":[{""label"":""home"",""city"":""Springfield""}],""groups"":[{""group_id"":""7"",""name"":""Friends""}]}"))
            WaitFor(Function() dgv.Rows.Count = count + 1)
            Assert.Contains("Zed Test", dgv.Rows(count).Cells(0).Value.ToString())
            page.Controls.Find("txtSearchContacts", True)(0).Text = "zed"
            ' Filtering hides rows instead of removing them, so only visible rows are counted. The
            ' lowercase "zed" must still match "Zed Test".
            WaitFor(Function() dgv.Rows.GetRowCount(DataGridViewElementStates.Visible) = 1)
            Assert.Equal({"Zed Test   +15550999"}, dgv.Rows.Cast(Of DataGridViewRow)().Where(Function(r) r.Visible).Select(Function(r) r.Cells(0).Value.ToString()))
            dgv.Rows(count).Selected = True
            ' The private GetContactHtml is invoked with the page's private mContact, which holds
            ' the contact selected just above.
            Dim html = CStr(GetType(AirClient.frmContacts).GetMethod("GetContactHtml", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page,
                {GetType(AirClient.frmContacts).GetField("mContact", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(page)}))
            ' Each field must open a div with its label followed by its value. The "<" after
            ' Springfield checks that the city ends that div's text.
            For Each strField In {"phone_type_0 +15550999", "email_type_1 zed@example.com", "home Springfield<", "Friends"}
                Assert.Contains("<div>" & strField, html)
            Next
        Finally
            main.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
