Imports System.Windows.Forms
Imports quameVik.Android
Imports quameVik.Components

''' <summary>The system notices' job: the window shows the account's notices (Mono's browser keeps no page), a friend request answered there reaches the server, and a notice pushed while it is open is fetched and marked read.</summary>
Public Class SystemNotifyTests
    Implements IDisposable

    Private ReadOnly mData As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private ReadOnly mServer As PhoneServer
    Private ReadOnly mWindow As New AirClient.frmSystemNotify()
    Private ReadOnly mPage As tbWebBrowser

    ''' <summary>Each test: the window, signed in to the stand-in on a copy of the sample data, once it shows the notices.</summary>
    Public Sub New()
        My.Computer.FileSystem.CopyDirectory(SampleData, mData)
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(mServer, mData))
        DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
        mWindow.Show()
        mPage = CType(mWindow.Controls.Find("wbsSystemDetail", True)(0), tbWebBrowser)
        WaitFor(Function() mPage.Visible)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mWindow.Close()
        mServer.Stop()
        IO.Directory.Delete(mData, True)
    End Sub

    <Fact>
    Public Sub TheWindowListsTheNoticesAndAnswersAFriendRequest()
        Assert.True(mPage.Visible)
        CType(mPage.ObjectForScripting, tbWebBrowser.ScriptBridge).NewMessage("FriendApply5f0c6a2e-3b1d-4c7e-9a8f-1d2e3f4a5b6c|1")
        Assert.Equal("accept", CStr(DesktopCachedData.Instance.AirSocket.GetAccountData("notices")(1)("operation")))
    End Sub

    <Fact>
    Public Sub ANoticePushedWhileTheWindowIsOpenIsFetchedAndMarkedRead()
        Dim state As Func(Of String, String) = Function(title) DesktopCachedData.Instance.AirSocket.GetAccountData("notices").Where(Function(n) CStr(n("title")) = title).Select(Function(n) CStr(n("state"))).FirstOrDefault()
        Assert.Equal("read", state("Welcome"))
        IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(mData, "phones", "R58M12ABCDE", "incoming")).FullName & "/n.json", "{""type"":""notice"",""title"":""Update"",""text"":""A new version""}")
        WaitFor(Function() state("Update") = "read")
        Assert.Equal("read", state("Update"))
    End Sub
End Class
