Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The call records' job: the page opened from the main window's menu lists the main phone's calls.</summary>
Public Class CallRecordsTests
    <Fact>
    Public Sub TheCallRecordsPageListsTheMainPhonesCalls()
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim server As New PhoneServer(port, IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data"))
        server.Start()
        DesktopCachedData.Instance.AirSocket = New AirSocket("http://127.0.0.1:" & port)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            CType(main.Controls.Find("rdoCallRecords", True)(0), RadioButton).Checked = True
            Dim page = main.Controls.Find("pnlMainView", True)(0).Controls.OfType(Of AirClient.frmCallRecords)().First()
            Dim dgv = page.Controls.Find("pnlDatagridview", True)(0).Controls.OfType(Of tbDataGridViewEx)().First(Function(g) g.IsAllRecord)
            Dim sw As Stopwatch = Stopwatch.StartNew()
            While dgv.Rows.Count < 3 AndAlso sw.ElapsedMilliseconds < 10000
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Dim titles = dgv.Rows.Cast(Of AirClient.tbDataGridViewCallRecordsRow)().Select(Function(r) r.tbTitle).ToList()
            Assert.Equal(3, titles.Count)
            Assert.Contains("+15550199", titles)
            main.Close()
        Finally
            server.Stop()
        End Try
    End Sub
End Class
