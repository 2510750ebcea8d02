Imports System.Reflection
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports quameVik.Android

''' <summary>The SMS page's jobs beside reading and sending: a message pushed from the phone reaches the open conversation and the list; a new message
''' to new numbers, the chosen conversation read, search, emoji; a deleted conversation leaves the phone and the page.</summary>
Public Class SMSLiveTests
    ''' <summary>
    ''' Every test here works on this phone's conversations; its sms.json path is the last argument
    ''' that OnPage gives to job.
    ''' </summary>
    Private Const Serial As String = "9A271FFAZ00"

    ''' <summary>Signs in to a stand-in on a copy of the sample data and opens the SMS page on the phone with conversation groupID chosen.</summary>
    Private Sub OnPage(groupID As Integer, job As Action(Of PhoneServer, AirClient.frmAndroidSMS, ListBox, ListBox, String))
        ' Each test gets a fresh copy of the sample data, because sends and deletes write into
        ' sms.json.
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        ' This socket belongs to the page test alone, not to DesktopCachedData, and is closed in
        ' the Finally block.
        Dim socket As New AirSocket(StartPhone(server, data))
        Try
            socket.Login("demo@example.com", "demo123")
            Using frm As New AirClient.frmAndroidSMS(Nothing)
                frm.Show()
                ' SelecteDevice fills lstGroups with the phone's conversations. Setting
                ' SelectedItem then loads the chosen group's messages into lstSMSMessage.
                frm.SelecteDevice(socket.DeviceController.GetDevice(Serial))
                Dim groups = CType(frm.Controls.Find("lstGroups", True)(0), ListBox)
                groups.SelectedItem = groups.Items.Cast(Of AirSMSGroup).First(Function(g) g.GroupId = groupID)
                ' job receives the server, the page, the group list, the message list and the path
                ' of the phone's sms.json, in that order.
                job(server, frm, groups, CType(frm.Controls.Find("lstSMSMessage", True)(0), ListBox), IO.Path.Combine(data, "phones", Serial, "sms.json"))
            End Using
        Finally
            socket.Close()
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub

    ''' <summary>A click on the page's control of that name.</summary>
    Private Sub Click(frm As Form, name As String)
        ' Calling OnClick by reflection raises the Click handlers directly, with no mouse and no
        ' check that the control is shown.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.Controls.Find(name, True)(0), {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub APushedMessageShowsInTheOpenConversationAndMovesItsRowUp()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      ' The count is taken before the push, so the pushed message is expected at
                      ' index count.
                      Dim count As Integer = messages.Items.Count
                      ' The server delivers an incoming SMS from the number of conversation 1
                      ' while that conversation is open.
                      server.Incoming(Serial, New JObject From {{"type", "sms"}, {"number", "+15550101"}, {"content", "Pushed hello"}})
                      ' Waits for both effects: the message list grows, and group 1 heads the
                      ' conversation list.
                      WaitFor(Function() messages.Items.Count > count AndAlso CType(groups.Items(0), AirSMSGroup).GroupId = 1)
                      Dim pushed = CType(messages.Items(count), quameVik.CoreFoundation.SMSMessage)
                      Assert.Equal("Pushed hello", pushed.Content)
                      ' SendDate must be within a minute of now, so the pushed message is stamped
                      ' with its arrival time.
                      Assert.InRange((Date.Now - pushed.SendDate).TotalMinutes, -1, 1)
                      ' Exactly one item was added; the push is not listed twice.
                      Assert.Equal(count + 1, messages.Items.Count)
                      Assert.Equal(1, CType(groups.Items(0), AirSMSGroup).GroupId)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ANewMessageToNewNumbersMakesTheirConversations()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      Click(frm, "btnNewMessage")
                      ' Two numbers are typed, separated by "; ", to check that each of them gets
                      ' a conversation.
                      frm.Controls.Find("txtNewNumber", True)(0).Text = "+15550199; +15550198"
                      Click(frm, "btnOk")
                      ' After OK the message list is empty, because the new conversation has no
                      ' messages yet.
                      Assert.Equal(0, messages.Items.Count)
                      frm.Controls.Find("rtxtSMSMessage", True)(0).Text = "Hi, new here"
                      Click(frm, "btnSend")
                      Dim group = CType(groups.SelectedItem, AirSMSGroup)
                      ' The conversation left selected after sending belongs to the first number
                      ' typed.
                      Assert.Equal("+15550199", group.ContactPhoneNumber)
                      ' The phone's sms.json holds the message under the new group's ID, so the
                      ' send reached the phone and not only the page.
                      Assert.Contains(JArray.Parse(IO.File.ReadAllText(sms)), Function(m) CInt(m("GroupID")) = group.GroupId AndAlso CStr(m("Content")) = "Hi, new here")
                      Assert.Equal("Hi, new here", CType(messages.Items.Cast(Of Object).Single(), quameVik.CoreFoundation.SMSMessage).Content)
                      ' The second number also appears in the conversation list.
                      Assert.Contains(groups.Items.Cast(Of AirSMSGroup), Function(g) g.ContactPhoneNumber = "+15550198")
                  End Sub)
    End Sub

    <Fact>
    Public Sub AChosenConversationShowsNoUnreadCount()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      ' A message pushed from conversation 2's number, while conversation 1 is
                      ' open, raises that group's unread count.
                      server.Incoming(Serial, New JObject From {{"type", "sms"}, {"number", "+15550102"}, {"content", "Still there?"}})
                      WaitFor(Function() groups.Items.Cast(Of AirSMSGroup).Any(Function(g) g.UnReadMessageCount = 1))
                      Dim group = groups.Items.Cast(Of AirSMSGroup).First(Function(g) g.GroupId = 2)
                      ' The unread count shows in the list text as "(1)".
                      Assert.Contains("(1)", groups.GetItemText(group))
                      groups.SelectedItem = group
                      ' Choosing the conversation clears the count from its list text.
                      Assert.DoesNotContain("(1)", groups.GetItemText(groups.SelectedItem))
                  End Sub)
    End Sub

    <Fact>
    Public Sub SearchListsTheConversationsWithTheTextAndEmptyListsAll()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      Dim search = frm.Controls.Find("txtSearchSMS", True)(0)
                      Dim all As Integer = groups.Items.Count
                      ' The list updates some time after the text changes, so each step waits for
                      ' the change before asserting.
                      search.Text = "noon"
                      WaitFor(Function() groups.Items.Count < all)
                      ' "noon" matches only conversation 1.
                      Assert.Equal({1}, groups.Items.Cast(Of AirSMSGroup).Select(Function(g) g.GroupId))
                      search.Text = "bob"
                      WaitFor(Function() CType(groups.Items(0), AirSMSGroup).GroupId <> 1)
                      ' "bob" matches only conversation 2.
                      Assert.Equal({2}, groups.Items.Cast(Of AirSMSGroup).Select(Function(g) g.GroupId))
                      search.Text = ""
                      WaitFor(Function() groups.Items.Count = all)
                      ' Clearing the search brings back every conversation and keeps conversation
                      ' 1 selected.
                      Assert.Equal(1, CType(groups.SelectedItem, AirSMSGroup).GroupId)
                  End Sub)
    End Sub

    <Fact>
    Public Sub AChosenEmojiGoesIntoTheInputBox()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      Click(frm, "btnFace")
                      ' The emoji picker is held in the private field mEmojiPicker, read here by
                      ' reflection.
                      Dim picker = CType(GetType(AirClient.frmAndroidSMS).GetField("mEmojiPicker", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ToolStripDropDown)
                      ' The picker's first item hosts a panel whose first child holds the first
                      ' emoji group, the control that receives the clicks.
                      Dim people As Control = CType(picker.Items(0), ToolStripControlHost).Control.Controls(0).Controls(0)
                      ' A mouse down at (2, 2) falls in the first cell, so emoji 0's code goes
                      ' into the message box.
                      GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(people, {New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)})
                      Assert.Equal(New AirClient.EmojiGroupManager().GetEmojiCode(0), frm.Controls.Find("rtxtSMSMessage", True)(0).Text)
                      ' The grid is read row by row: the second cell of the first row is the second emoji.
                      Dim picked As Integer = -1
                      AddHandler CType(people, AirClient.EmojiGroupControl).EmojiSelected, Sub(s, e) picked = e.Data
                      ' x = 27 falls in the second cell of the first row while x = 2 fell in the
                      ' first, so EmojiSelected must report index 1.
                      GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(people, {New MouseEventArgs(MouseButtons.Left, 1, 27, 2, 0)})
                      Assert.Equal(1, picked)
                  End Sub)
    End Sub

    <Fact>
    Public Sub DeletingTheConversationRemovesItFromThePhoneAndThePage()
        OnPage(2, Sub(server, frm, groups, messages, sms)
                      ' btnBatchDelete and then btnAllDelete delete the chosen conversation 2.
                      Click(frm, "btnBatchDelete")
                      Click(frm, "btnAllDelete")
                      ' The conversation is gone from the phone's sms.json, from the group list,
                      ' and from the message list.
                      Assert.DoesNotContain(JArray.Parse(IO.File.ReadAllText(sms)), Function(m) CInt(m("GroupID")) = 2)
                      Assert.DoesNotContain(groups.Items.Cast(Of AirSMSGroup), Function(g) g.GroupId = 2)
                      Assert.Equal(0, messages.Items.Count)
                      Click(frm, "btnBatchDelete")
                      ' Batch mode is entered again with a conversation and a message selected, so
                      ' a delete would have something to act on if the reselect below did not
                      ' close them.
                      groups.SelectedIndex = 0
                      messages.SelectedIndex = 0
                      frm.SelecteDevice(frm.CurrentDevice) ' the phone chosen again closes the conversation: nothing is left to delete
                      Assert.False(frm.Controls.Find("btnRemove", True)(0).Enabled)
                  End Sub)
    End Sub

    <Fact>
    Public Sub WithThePhoneStoppedASearchAndANewMessageLeaveThePageAndTheTypedText()
        OnPage(1, Sub(server, frm, groups, messages, sms)
                      ' Reading the contacts while the phone still answers means "Bob Jones" can
                      ' be matched on this phone after the server stops.
                      frm.CurrentDevice.GetContacts()
                      server.Stop()
                      frm.Controls.Find("txtSearchSMS", True)(0).Text = "bob"
                      Dim sw As Stopwatch = Stopwatch.StartNew()
                      ' A one-second pause lets the search run against the stopped phone; the page
                      ' must still be there afterwards.
                      WaitFor(Function() sw.ElapsedMilliseconds > 1000)
                      Click(frm, "btnNewMessage")
                      frm.Controls.Find("txtNewNumber", True)(0).Text = "Bob Jones"
                      Click(frm, "btnOk")
                      frm.Controls.Find("rtxtSMSMessage", True)(0).Text = "Not sent"
                      Click(frm, "btnSend")
                      ' The failed send leaves the typed text in the box.
                      Assert.Equal("Not sent", frm.Controls.Find("rtxtSMSMessage", True)(0).Text)
                      ' Another phone, whose contacts were never read: the numbers wait for the phone.
                      frm.SelecteDevice(frm.CurrentDevice.CurrentConnection.DeviceController.GetDevice("R58M12ABCDE"))
                      Click(frm, "btnNewMessage")
                      frm.Controls.Find("txtNewNumber", True)(0).Text = "Bob Jones"
                      Click(frm, "btnOk")
                      ' Without the contacts, the name cannot become a number, so the new-message
                      ' panel stays open.
                      Assert.True(frm.Controls.Find("pnlNewMessage", True)(0).Visible)
                  End Sub)
    End Sub
End Class
