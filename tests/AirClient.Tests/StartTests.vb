Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>
''' The start's job: the sign-in against the phone stand-in (started here) fills the main window's
''' device list with the account's phones; a wrong password or a server out of reach leaves the
''' sign-in open; a sign-in elsewhere kicks the session out, and Reconnect signs in again.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub SignInListsTheAccountsPhonesInTheMainWindow()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        server.Stop()
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            Using login As New AirClient.frmAirLogin()
                login.Show()
                login.Controls("txtAccount").Text = "demo@example.com"
                login.Controls("txtPassword").Text = "demo123"
                CType(login.Controls("btnLogin"), Button).PerformClick()
                Assert.Equal(DialogResult.None, login.DialogResult)
                Assert.True(login.Controls("lblError").Visible)

                server = New PhoneServer(New Uri(url).Port, SampleData)
                server.Start()
                login.Controls("txtPassword").Text = "wrong"
                CType(login.Controls("btnLogin"), Button).PerformClick()
                Assert.Equal(DialogResult.None, login.DialogResult)

                login.Controls("txtPassword").Text = "demo123"
                CType(login.Controls("btnLogin"), Button).PerformClick()
                Assert.Equal(DialogResult.OK, login.DialogResult)
            End Using

            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            Dim names = CType(main.Controls("lvDevices"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text)
            Assert.Equal({"Galaxy S10", "Pixel 5"}, names.OrderBy(Function(n) n))

            Call New AirSocket(url).Login("demo@example.com", "demo123")
            WaitFor(Function() Application.OpenForms.OfType(Of AirClient.frmKnockOut)().Any())
            Dim knock As AirClient.frmKnockOut = Application.OpenForms.OfType(Of AirClient.frmKnockOut)().Single()
            Assert.False(DesktopCachedData.Instance.AirSocket.IsConnected)
            Assert.NotNull(knock.CurrentDevice) ' its Exit closes the chosen phone's link
            CType(knock.Controls.Find("btnOK", True)(0), Button).PerformClick()
            Dim again As AirClient.frmAirLogin = Application.OpenForms.OfType(Of AirClient.frmAirLogin)().Single()
            CType(again.Controls("btnLogin"), Button).PerformClick()
            Assert.True(again.IsDisposed)
            Assert.True(DesktopCachedData.Instance.AirSocket.IsConnected)
            Assert.Equal(2, CType(main.Controls("lvDevices"), ListView).Items.Count)
            main.Close()
        Finally
            server.Stop()
        End Try
    End Sub
End Class
