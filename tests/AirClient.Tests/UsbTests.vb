Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The USB page's job: it lists the phones adb finds, a phone plugged in later joins the list, and the page's connect message reaches the phone's state.</summary>
Public Class UsbTests
    <Fact>
    Public Sub TheUsbPageListsThePhonesAdbFindsAndFollowsChanges()
        Dim data As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        For Each serial In {"R58M12ABCDE", "9A271FFAZ00"}
            IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", serial))
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", serial, "device.json"), "{""serial"": """ & serial & """, ""model"": ""Pixel 7"", ""usb"": " & If(serial = "R58M12ABCDE", "true", "false") & "}")
        Next
        Environment.SetEnvironmentVariable("PHONE_DATA", data)
        AirSetting.AdbPath = AdbStandIn()
        Try
            UsbDeviceDetector.GetInstance().IsTimingEnabled = False
            UsbDeviceDetector.GetInstance().Detect()
            Using frm As New AirClient.frmUSBWeb("about:blank")
                frm.Show()
                Application.DoEvents()
                Dim wb = CType(GetType(AirClient.frmUSBWeb).GetField("_wbFeedback", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), quameVik_CefSharp.WinForms.BrowserTabUserControl)
                Dim scripts As List(Of String) = wb.GetMainBrowser().ExecutedScripts
                Assert.Equal({"addDevice(""R58M12ABCDE"",""Pixel_7"",""None"")"}, scripts)
                IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "device.json"), "{""serial"": ""9A271FFAZ00"", ""model"": ""Pixel 7"", ""usb"": true}")
                UsbDeviceDetector.GetInstance().Detect()
                WaitFor(Function() scripts.Count = 2)
                Assert.Contains("addDevice(""9A271FFAZ00"",""Pixel_7"",""None"")", scripts)
                Dim br As quameVik_CefSharp.WinForms.ChromiumWebBrowser = wb.GetMainBrowser()
                CType(br.GetType().GetField("OnWebSocketMessage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(br), [Delegate]).DynamicInvoke(br, "{""command"":""connectDevice"",""parameters"":{""deviceID"":""R58M12ABCDE""}}")
                Assert.Equal(AndroidDeviceState.USBDebugging, UsbDeviceDetector.GetInstance().GetUsbDevice("R58M12ABCDE").State)
                Assert.Equal("addDevice(""R58M12ABCDE"",""Pixel_7"",""None"")", scripts.Last())
            End Using
        Finally
            UsbDeviceDetector.GetInstance().IsTimingEnabled = False
            IO.Directory.Delete(data, True)
            UsbDeviceDetector.GetInstance().Detect()
            AirSetting.AdbPath = Nothing
            Environment.SetEnvironmentVariable("PHONE_DATA", Nothing)
        End Try
    End Sub
End Class
