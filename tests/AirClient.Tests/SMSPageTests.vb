Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The SMS job: the page lists the phone's conversations, shows one and sends a typed message into it.</summary>
Public Class SMSPageTests
    <Fact>
    Public Sub ThePageShowsAConversationAndSendsATypedMessage()
        Dim server As PhoneServer = Nothing
        ' With no folder given, the server runs on the SampleData folder itself.
        Dim url As String = StartPhone(server)
        Dim socket As New AirSocket(url)
        Try
            socket.Login("demo@example.com", "demo123")
            Dim dev As AirDevice = socket.DeviceController.GetDevices().First(Function(d) d.SerialNumber = "9A271FFAZ00")
            Using frm As New AirClient.frmAndroidSMS(Nothing)
                frm.Show()
                frm.SelecteDevice(dev)
                Dim groups = CType(frm.Controls.Find("lstGroups", True)(0), ListBox)
                Dim messages = CType(frm.Controls.Find("lstSMSMessage", True)(0), ListBox)
                groups.SelectedItem = groups.Items.Cast(Of AirSMSGroup).First(Function(g) g.GroupId = 1)
                ' The expected count comes from the phone: GetSMSMessages(1) returns a JSON object
                ' whose SMSMessages array holds conversation 1's messages.
                Dim count As Integer = Newtonsoft.Json.Linq.JObject.Parse(dev.GetSMSMessages(1))("SMSMessages").Count()
                Assert.Equal(count, messages.Items.Count)
                frm.Controls.Find("rtxtSMSMessage", True)(0).Text = "On my way"
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.Controls.Find("btnSend", True)(0), {EventArgs.Empty})
                ' The page appends the sent message at index count right away. Its display text
                ' separates fields with two spaces, and the last field is the content.
                Assert.Equal("On my way", messages.GetItemText(messages.Items(count)).Split({"  "}, StringSplitOptions.None).Last())
                ' The phone's copy can lag behind the page, so the test waits until the phone's
                ' count grows before it checks the last message there.
                WaitFor(Function() Newtonsoft.Json.Linq.JObject.Parse(dev.GetSMSMessages(1))("SMSMessages").Count() > count)
                Assert.Equal("On my way", CStr(Newtonsoft.Json.Linq.JObject.Parse(dev.GetSMSMessages(1))("SMSMessages").Last()("Content")))
            End Using
        Finally
            socket.Close()
            server.Stop()
        End Try
    End Sub
End Class
