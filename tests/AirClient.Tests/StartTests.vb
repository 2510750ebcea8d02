Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>
''' The start's job: the sign-in against the phone stand-in (started here) fills the main window's
''' device list with the account's phones; a wrong password leaves the sign-in open.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub SignInListsTheAccountsPhonesInTheMainWindow()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            Using login As New AirClient.frmAirLogin()
                login.Show()
                login.Controls("txtAccount").Text = "demo@example.com"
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
            main.Close()
        Finally
            server.Stop()
        End Try
    End Sub
End Class
