Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The input method's job: opened in the phone's tool window it switches the phone's input method on, text typed
''' into its box reaches the phone stand-in, and closing its tab switches it off; a refused start shows the failure view,
''' whose Retry starts again; a phone on USB shows its guide first.</summary>
Public Class ImeTests
    ''' <summary>
    ''' A field rather than a local because the typing test stops it and starts a replacement, and
    ''' WithIme's Finally must stop whichever server is current.
    ''' </summary>
    Private server As PhoneServer
    ''' <summary>Signs in to a copy of the sample data (changed by change), opens the phone's input method and waits for its start.</summary>
    Private Sub WithIme(serial As String, change As Action(Of String), test As Action(Of AirClient.frmAirTabControl, AirClient.ucAirIme, String))
        Dim data As String = SampleDataCopy()
        ' The log is removed before the server starts, so its reappearance marks the input
        ' method's start and its lines hold only this test's events.
        IO.File.Delete(IO.Path.Combine(data, "phones", serial, "log.txt"))
        change?.Invoke(data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(StartPhone(server, data))
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = serial)
            Using host As New AirClient.frmAirTabControl(Nothing, dev)
                host.Show()
                host.ShowAirIme()
                Dim ime = host.Controls("pnlMain").Controls.OfType(Of AirClient.ucAirIme)().Single()
                Dim log = IO.Path.Combine(data, "phones", serial, "log.txt")
                ' The start counts as done once the log exists and no connecting view is visible;
                ' All is True on an empty set, so a missing connecting control passes too.
                WaitFor(Function() IO.File.Exists(log) AndAlso ime.Controls.OfType(Of AirClient.ucAirImeConnecting)().All(Function(c) Not c.Visible))
                test(host, ime, log)
            End Using
        Finally
            DesktopCachedData.Instance.AirSocket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    ''' <summary>
    ''' Shown returns the one visible view docked to Fill, which the tests tell apart by type;
    ''' Single throws if none or several are showing.
    ''' </summary>
    Private Shared Function Shown(ime As Control) As Control
        Return ime.Controls.Cast(Of Control)().Single(Function(c) c.Visible AndAlso c.Dock = DockStyle.Fill)
    End Function

    <Fact>
    Public Sub TypedTextReachesThePhoneAndClosingTheTabSwitchesItOff()
        WithIme("9A271FFAZ00", Nothing,
                Sub(host, ime, log)
                    Dim input = Assert.IsType(Of AirClient.ucAirImeInput)(Shown(ime))
                    Dim box = input.Controls.Find("txtInput", True).Single()
                    For Each c In "hi"
                        ' OnKeyPress is protected, so it is reached through reflection; 'h' and
                        ' 'i' arrive in the log as codes 104 and 105, their character codes.
                        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs(c)})
                    Next
                    server.Stop() ' a key typed while the phone is out of reach is dropped, and the program stays
                    GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(box, {New KeyPressEventArgs("!"c)})
                    ' The replacement listens on the socket's old port and serves the same data
                    ' folder, found by climbing three levels from log: log.txt, its serial folder,
                    ' phones.
                    server = New PhoneServer(New Uri(DesktopCachedData.Instance.AirSocket.ServerUrl).Port, IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(log))))
                    server.Start()
                    Dim strip = CType(host.Controls("atcTabControl"), AirClient.AirTabControl)
                    ' Removing the AirIME button closes the tab, which disposes ime and switches
                    ' the input method off, the log's last line.
                    strip.RemoveButton(AirClient.AirTabControlButtonType.AirIME)
                    Assert.True(ime.IsDisposed)
                    ' Substring(20) drops each line's first 20 characters, leaving the event text;
                    ' the '!' typed while the server was down is absent, so exactly four events
                    ' remain.
                    Dim lines = IO.File.ReadAllLines(log).Select(Function(l) l.Substring(20)).ToArray()
                    Assert.Equal({"ime on", "input {""kind"":""text"",""x"":0,""y"":0,""code"":104}", "input {""kind"":""text"",""x"":0,""y"":0,""code"":105}", "ime off"}, lines)
                End Sub)
    End Sub

    <Fact>
    Public Sub AKeyTypedForAPhoneTakenOffTheAccountIsDropped()
        WithIme("9A271FFAZ00", Nothing,
                Sub(host, ime, log)
                    ' Deleting the phone's folder takes it off the account; once the list is down
                    ' to one phone, the key press below passes if it throws nothing.
                    IO.Directory.Delete(IO.Path.GetDirectoryName(log), True)
                    WaitFor(Function() DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().Count = 1)
                    GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Shown(ime).Controls.Find("txtInput", True).Single(), {New KeyPressEventArgs("!"c)})
                End Sub)
    End Sub

    <Fact>
    Public Sub ARefusedStartShowsTheFailureAndRetryStartsAgain()
        Dim device = Function(data As String) IO.Path.Combine(data, "phones", "9A271FFAZ00", "device.json")
        ' imeRefused is inserted just before the usb key of device.json, so the first start is
        ' refused.
        WithIme("9A271FFAZ00", Sub(data) IO.File.WriteAllText(device(data), IO.File.ReadAllText(device(data)).Replace("""usb""", """imeRefused"": true, ""usb""")),
                Sub(host, ime, log)
                    Dim failure = Assert.IsType(Of AirClient.ucAirImeConnectedFailure)(Shown(ime))
                    Dim data = IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(IO.Path.GetDirectoryName(log)))
                    ' The flag is removed before Retry, so the second start succeeds and the log
                    ' shows the refused start followed by a plain one.
                    IO.File.WriteAllText(device(data), IO.File.ReadAllText(device(data)).Replace("""imeRefused"": true,", ""))
                    CType(failure.Controls.Find("btnRetry", True).Single(), Button).PerformClick()
                    WaitFor(Function() TypeOf Shown(ime) Is AirClient.ucAirImeInput)
                    Assert.IsType(Of AirClient.ucAirImeInput)(Shown(ime))
                    Assert.Equal({"ime on refused", "ime on"}, IO.File.ReadAllLines(log).Select(Function(l) l.Substring(20)))
                End Sub)
    End Sub

    ''' <summary>WithIme for the phone on USB, adb played by its stand-in on the same data (its device.json changed by change), its guide not yet skipped.</summary>
    Private Sub WithUsbIme(change As Action(Of String), test As Action(Of AirClient.ucAirIme))
        AirSetting.AdbPath = AdbStandIn()
        ' SkipUSBGuide is a private Shared field whose value lasts for the whole process, so it is
        ' reset here to make the guide show for this test.
        GetType(AirClient.ucAirIme).GetField("SkipUSBGuide", BindingFlags.NonPublic Or BindingFlags.Static).SetValue(Nothing, 0) ' as at the program's start
        Try
            WithIme("R58M12ABCDE", Sub(data)
                                       change?.Invoke(IO.Path.Combine(data, "phones", "R58M12ABCDE", "device.json"))
                                       ' These run inside change, before the server starts, so the
                                       ' USB detector finds the phone through the adb path on this
                                       ' same data copy.
                                       Environment.SetEnvironmentVariable("PHONE_DATA", data)
                                       UsbDeviceDetector.GetInstance().Detect()
                                   End Sub, Sub(host, ime, log) test(ime))
        Finally
            UsbDeviceDetector.GetInstance().Detect()
            Environment.SetEnvironmentVariable("PHONE_DATA", Nothing)
            AirSetting.AdbPath = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub APhoneOnUsbShowsItsGuideAndSkipGoesToTheInput()
        WithUsbIme(Nothing,
                   Sub(ime)
                       Dim guide = Assert.IsType(Of AirClient.ucAirImeUSBGuide)(Shown(ime))
                       ' Sorted names make the check order-free; btnHint is not among them at
                       ' first, and its showing is what marks a failed start below.
                       Assert.Equal({"btnSkip", "btnStartUSB", "lblSubTitle", "lblTitle", "picAutoSwitch"}, guide.Controls.Cast(Of Control)().Where(Function(c) c.Visible).Select(Function(c) c.Name).OrderBy(Function(n) n))
                       CType(guide.Controls("btnSkip"), Button).PerformClick()
                       Assert.IsType(Of AirClient.ucAirImeInput)(Shown(ime))
                   End Sub)
    End Sub

    <Fact>
    Public Sub StartOnTheUsbGuideGoesToTheInputWhenThePhoneAnswersAndFailsWhenNot()
        For Each online In {True, False}
            WithUsbIme(Sub(device) If Not online Then IO.File.WriteAllText(device, IO.File.ReadAllText(device).Replace("""usb""", """online"": false, ""usb""")),
                       Sub(ime)
                           Dim guide = Assert.IsType(Of AirClient.ucAirImeUSBGuide)(Shown(ime))
                           CType(guide.Controls("btnStartUSB"), Button).PerformClick()
                           ' Waits for either outcome, the input view or the hint button, then
                           ' checks which one matches online.
                           WaitFor(Function() TypeOf Shown(ime) Is AirClient.ucAirImeInput OrElse guide.Controls("btnHint").Visible)
                           Assert.Equal(online, TypeOf Shown(ime) Is AirClient.ucAirImeInput)
                           Assert.Equal(Not online, guide.Controls("btnHint").Visible)
                       End Sub)
        Next
    End Sub
End Class
