Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The call records' job: the page opened from the main window's menu lists the main phone's calls.</summary>
Public Class CallRecordsTests
    <Fact>
    Public Sub TheCallRecordsPageListsTheMainPhonesCalls()
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            CType(main.Controls.Find("rdoCallRecords", True)(0), RadioButton).Checked = True
            Dim page = main.Controls.Find("pnlMainView", True)(0).Controls.OfType(Of AirClient.frmCallRecords)().First()
            Dim dgv = page.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of tbDataGridViewEx)().First(Function(g) g.IsAllRecord)
            WaitFor(Function() dgv.Rows.Count >= 3)
            Dim titles = dgv.Rows.Cast(Of AirClient.tbDataGridViewCallRecordsRow)().Select(Function(r) r.tbTitle).ToList()
            Assert.Equal(3, titles.Count)
            Assert.Contains("+15550199", titles)
            main.Close()
        Finally
            server.Stop()
        End Try
    End Sub
End Class
