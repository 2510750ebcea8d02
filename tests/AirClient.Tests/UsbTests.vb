Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The USB page's job: it lists the phones adb finds and follows them being plugged in and out, and a phone the page asks to connect goes on to Success when it answers.</summary>
Public Class UsbTests
    <Fact>
    Public Sub TheUsbPageListsThePhonesAdbFindsAndFollowsChanges()
        WithUsbPage(Sub(data, scripts, send)
                        Assert.Equal({"addDevice(""R58M12ABCDE"",""Pixel_7"",""None"")"}, scripts)
                        Plug(data, "9A271FFAZ00", "true")
                        WaitFor(Function() scripts.Contains("addDevice(""9A271FFAZ00"",""Pixel_7"",""None"")"))
                        Assert.Contains("addDevice(""9A271FFAZ00"",""Pixel_7"",""None"")", scripts)
                        Plug(data, "R58M12ABCDE", "false")
                        WaitFor(Function() scripts.Contains("removeDevice(""R58M12ABCDE"")"))
                        Assert.Contains("removeDevice(""R58M12ABCDE"")", scripts)
                    End Sub)
    End Sub

    <Fact>
    Public Sub APhoneThePageConnectsEndsInSuccessWhenItAnswersAndBackInNoneWhenNot()
        WithUsbPage(Sub(data, scripts, send)
                        ' The message is handed to the page's WebSocket handler as if the page had
                        ' sent it.
                        send("{""command"":""connectDevice"",""parameters"":{""deviceID"":""R58M12ABCDE""}}")
                        ' Three scripts in all: the initial addDevice, then Connecting, then
                        ' onSuccess. Skip(1) compares the two added by the connect.
                        WaitFor(Function() scripts.Count = 3)
                        Assert.Equal({"addDevice(""R58M12ABCDE"",""Pixel_7"",""Connecting"")", "onSuccess(""R58M12ABCDE"","""")"}, scripts.Skip(1))
                        Assert.Equal(AndroidDeviceState.AirOK, UsbDeviceDetector.GetInstance().GetUsbDevice("R58M12ABCDE").State)
                        Plug(data, "9A271FFAZ00", "true")
                        WaitFor(Function() scripts.Count = 5)
                        ' After another phone is plugged in, the fourth script repeats onSuccess
                        ' for the connected phone.
                        Assert.Equal("onSuccess(""R58M12ABCDE"","""")", scripts(3))
                        ' The usb text adds a second JSON member, so device.json reads "usb":
                        ' true, "online": false. The next connect then goes from Connecting back
                        ' to None, and the device state is Online.
                        Plug(data, "R58M12ABCDE", "true, ""online"": false")
                        send("{""command"":""connectDevice"",""parameters"":{""deviceID"":""R58M12ABCDE""}}")
                        WaitFor(Function() scripts.Count = 7)
                        Assert.Equal({"addDevice(""R58M12ABCDE"",""Pixel_7"",""Connecting"")", "addDevice(""R58M12ABCDE"",""Pixel_7"",""None"")"}, scripts.Skip(5))
                        Assert.Equal(AndroidDeviceState.Online, UsbDeviceDetector.GetInstance().GetUsbDevice("R58M12ABCDE").State)
                    End Sub)
    End Sub

    <Fact>
    Public Sub RefreshShowsThePageAgainAndAFailedReloadShowsTheFailure()
        WithUsbPage(Sub(data, scripts, send)
                        Dim frm As Form = Application.OpenForms.OfType(Of AirClient.frmUSBWeb)().Single()
                        Dim page As Control = frm.Controls.Find("WbFeedback", True)(0)
                        Dim info As LinkLabel = frm.Controls.Find("pnlContainer", True)(0).Controls.OfType(Of LinkLabel)().Single()
                        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.Controls.Find("btnRefresh", True)(0), {EventArgs.Empty})
                        Assert.True(page.Visible)
                        ' missing.html is never written into the data folder, so this load fails.
                        CType(page, quameVik_CefSharp.WinForms.BrowserTabUserControl).GetMainBrowser().Load(New Uri(IO.Path.Combine(data, "missing.html")).AbsoluteUri)
                        Assert.True(info.Visible)
                        ' OnLinkClicked is protected and is raised with an empty Link.
                        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(info, {New LinkLabelLinkClickedEventArgs(New LinkLabel.Link())})
                        Assert.True(info.Visible)
                        Assert.False(page.Visible)
                    End Sub)
    End Sub

    Private Shared Sub Plug(data As String, serial As String, usb As String)
        ' The model is always written as Pixel 7, and the page scripts show it as Pixel_7. The usb
        ' text is inserted as-is, so it can carry extra JSON members. Detect runs a scan right
        ' away.
        IO.File.WriteAllText(IO.Path.Combine(data, "phones", serial, "device.json"), "{""serial"": """ & serial & """, ""model"": ""Pixel 7"", ""usb"": " & usb & "}")
        UsbDeviceDetector.GetInstance().Detect()
    End Sub

    ''' <summary>The page open with R58M12ABCDE on USB (9A271FFAZ00 not), both played by a phone stand-in; gives the data folder, the page's scripts and a way to send the page's message.</summary>
    Private Shared Sub WithUsbPage(check As Action(Of String, List(Of String), Action(Of String)))
        ' Each call gets a fresh random folder with both phones, an sdcard folder for each, and an
        ' empty accounts list.
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        For Each serial In {"R58M12ABCDE", "9A271FFAZ00"}
            IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", serial, "sdcard"))
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", serial, "device.json"), "{""serial"": """ & serial & """, ""model"": ""Pixel 7"", ""usb"": " & If(serial = "R58M12ABCDE", "true", "false") & "}")
        Next
        IO.File.WriteAllText(IO.Path.Combine(data, "accounts.json"), "[]")
        ' PHONE_DATA and the adb path point at this folder and at AdbStandIn for the whole check.
        ' Both are cleared in the Finally block.
        Environment.SetEnvironmentVariable("PHONE_DATA", data)
        AirSetting.AdbPath = AdbStandIn()
        Dim server As PhoneServer = Nothing
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Try
            ' Timing is turned off on the shared detector, and the test starts each scan itself
            ' with Detect.
            UsbDeviceDetector.GetInstance().IsTimingEnabled = False
            UsbDeviceDetector.GetInstance().Detect()
            Using frm As New AirClient.frmUSBWeb("about:blank")
                frm.Show()
                ' Pending messages are processed so that the page's first addDevice script is
                ' already recorded when the check starts.
                Application.DoEvents()
                ' _wbFeedback is private, so the browser control is read through reflection.
                Dim wb = CType(GetType(AirClient.frmUSBWeb).GetField("_wbFeedback", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), quameVik_CefSharp.WinForms.BrowserTabUserControl)
                Dim br As quameVik_CefSharp.WinForms.ChromiumWebBrowser = wb.GetMainBrowser()
                ' The send action takes the browser's private OnWebSocketMessage delegate and
                ' invokes it with the browser and the message text.
                check(data, br.ExecutedScripts, Sub(msg) CType(br.GetType().GetField("OnWebSocketMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(br), [Delegate]).DynamicInvoke(br, msg))
                UsbDeviceDetector.GetInstance().IsTimingEnabled = False
                frm.Close()
            End Using
        Finally
            ' Teardown stops the server and deletes the folder, then scans once more while the adb
            ' path is still set. After that it clears the adb path, PHONE_DATA and the shared
            ' socket.
            UsbDeviceDetector.GetInstance().IsTimingEnabled = False
            server.Stop()
            IO.Directory.Delete(data, True)
            UsbDeviceDetector.GetInstance().Detect()
            AirSetting.AdbPath = Nothing
            Environment.SetEnvironmentVariable("PHONE_DATA", Nothing)
            DesktopCachedData.Instance.AirSocket = Nothing
        End Try
    End Sub
End Class
