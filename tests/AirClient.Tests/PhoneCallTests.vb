Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The tool window's phone call job: a number typed on the dial pad and Call reaches the phone; a batch starts dialling its queue.</summary>
Public Class PhoneCallTests
    <Fact>
    Public Sub ANumberDialledReachesThePhoneAndIsListedAndABatchDialsItsQueue()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(SampleData, data)
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using host As New AirClient.frmAirTabControl(AirClient.FrmMain.Instance, dev)
                host.Show()
                host.ShowPhoneCall(Nothing, Nothing)
                Dim page = host.Controls("pnlPhoneCall").Controls.OfType(Of AirClient.frmPhoneCall)().Single()
                For Each name In {"btn5", "btn5", "btn0", "btn1", "btnCall"}
                    CType(page.Controls.Find(name, True)(0), Button).PerformClick()
                Next
                Dim calls = Function() dev.GetCallLog(50).CallInfos.Select(Function(c) c.PhoneNumber).ToList()
                Assert.Contains("5501", calls())
                Assert.Equal("5501", page.Controls.Find("pnlHistory", True)(0).Controls.OfType(Of DataGridView)().Single().Rows(0).Cells(0).Value)

                Dim batch = CType(page.Controls.Find("ucBatchCall", True)(0), AirClient.ucBatchCall)
                batch.AddNumber("5502")
                batch.AddNumber("5503")
                CType(batch.Controls.Find("btnStart", True)(0), Button).PerformClick()
                WaitFor(Function() calls().Contains("5502"))
                Assert.Contains("5502", calls())
            End Using
        Finally
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
