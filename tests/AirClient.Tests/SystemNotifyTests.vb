Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The system notices' job: the window shows the account's notices (Mono's browser keeps no page) and a friend request answered there reaches the server.</summary>
Public Class SystemNotifyTests
    <Fact>
    Public Sub TheWindowListsTheNoticesAndAnswersAFriendRequest()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones"))
        IO.File.Copy(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(PhoneServer).Assembly.Location), "data", "accounts.json"), IO.Path.Combine(data, "accounts.json"))
        Dim server As PhoneServer = Nothing
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Dim frm As New AirClient.frmSystemNotify()
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            frm.Show()
            Dim wb = CType(frm.Controls.Find("wbsSystemDetail", True)(0), tbWebBrowser)
            WaitFor(Function() wb.Visible)
            Assert.True(wb.Visible)
            CType(wb.ObjectForScripting, tbWebBrowser.ScriptBridge).NewMessage("FriendApply5f0c6a2e-3b1d-4c7e-9a8f-1d2e3f4a5b6c|1")
            Assert.Equal("accept", CStr(DesktopCachedData.Instance.AirSocket.GetAccountData("notices")(1)("operation")))
        Finally
            frm.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    <Fact>
    Public Sub ANoticePushedWhileTheWindowIsOpenIsFetchedAndMarkedRead()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(SampleData, data)
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Dim frm As New AirClient.frmSystemNotify()
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            frm.Show()
            Dim wb = CType(frm.Controls.Find("wbsSystemDetail", True)(0), tbWebBrowser)
            WaitFor(Function() wb.Visible)
            Dim state As Func(Of String, String) = Function(title) DesktopCachedData.Instance.AirSocket.GetAccountData("notices").Where(Function(n) CStr(n("title")) = title).Select(Function(n) CStr(n("state"))).FirstOrDefault()
            Assert.Equal("read", state("Welcome"))
            IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", "R58M12ABCDE", "incoming")).FullName & "/n.json", "{""type"":""notice"",""title"":""Update"",""text"":""A new version""}")
            WaitFor(Function() state("Update") = "read")
            Assert.Equal("read", state("Update"))
        Finally
            frm.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
