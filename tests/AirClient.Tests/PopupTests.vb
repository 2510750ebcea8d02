Imports System.Reflection
Imports System.Windows.Forms
Imports quameVik.Android

''' <summary>The pop-ups' job: a missed call pops up per phone, stacked; Reply sends an SMS to the caller (to the number when it has no
''' conversation), a click opens the contact card, which shows the number and closes; × only closes.</summary>
Public Class PopupTests
    <Fact>
    Public Sub MissedCallsPopUpStackedAndReplyAndContactCardWork()
        ' Works on its own copy of the sample data, because the test writes incoming-event files
        ' under it and the phone server writes sent messages into it; the Finally block deletes
        ' the copy.
        Dim data As String = SampleDataCopy()
        Dim server As PhoneServer = Nothing
        ' The URL is kept so that, after server.Stop further down, a new PhoneServer can be
        ' started on the same port (New Uri(url).Port) and the client keeps talking to that
        ' address.
        Dim url As String = StartPhone(server, data)
        DesktopCachedData.Instance.AirSocket = New AirSocket(url)
        Try
            DesktopCachedData.Instance.AirSocket.Login("demo@example.com", "demo123")
            Dim main As AirClient.FrmMain = AirClient.FrmMain.Instance
            main.Show()
            ' One missed-call event per phone goes into phones/<serial>/incoming, the folder the
            ' server reads events from. Two phones give two pop-ups, so their stacking can be
            ' checked.
            For Each serial In {"9A271FFAZ00", "R58M12ABCDE"}
                IO.File.WriteAllText(IO.Directory.CreateDirectory(IO.Path.Combine(data, "phones", serial, "incoming")).FullName & "/c.json", "{""type"":""call"",""number"":""+15550102"",""state"":""missed""}")
            Next
            ' mDicCallMissFrm is shared across all pop-ups; WaitFor pumps window messages until
            ' both pop-ups have arrived or 10 s have passed.
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 2)
            Dim pops = AirClient.frmMsgBase.mDicCallMissFrm.Values.Cast(Of AirClient.frmCommonMsg)().ToList()
            ' The second pop-up's bottom touching the first one's top means pops(0) sits directly
            ' above pops(1).
            Assert.Equal(pops(1).Bottom, pops(0).Top)
            Dim pop = pops(1)
            ' Raises a protected Control method such as OnClick or OnMouseEnter, by reflection, on
            ' the named child of pop. The lambda reads the variable pop each time it runs, so
            ' reassigning pop retargets both mouse and click.
            Dim mouse = Sub(name As String, method As String) GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pop.Controls.Find(name, True)(0), {EventArgs.Empty})
            Dim click = Sub(name As String) mouse(name, "OnClick")
            click("lblTitle") ' entered: it stays until it is closed
            pop = pops(0)
            mouse("lblTitle", "OnMouseEnter") ' the pointer on it: one click opens the card
            click("lblTitle")
            ' Single also requires that exactly one contact card is open at this point.
            Dim card = Application.OpenForms.OfType(Of AirClient.frmCallInfo)().Single()
            Assert.Equal("Bob Jones", card.Controls.Find("lblTitle", True)(0).Text)
            Assert.Equal("+15550102", card.Controls.Find("lblTimeFrom", True)(0).Text)
            ' The card is not a pop-up, so its close button is clicked through the same reflected
            ' OnClick rather than through the helpers.
            GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(card.Controls.Find("btnClose", True)(0), {EventArgs.Empty})
            Assert.Empty(Application.OpenForms.OfType(Of AirClient.frmCallInfo)())
            ' btnMoreAction1 is the Reply button; after it, the reply box must hold the focus.
            click("btnMoreAction1")
            Assert.True(pop.Controls.Find("txtSendContent", True)(0).Focused) ' the reply is typed into its box
            pop.SendContent = "Call you later"
            click("btnSend")
            ' The reply is looked for among conversation 2's messages on the phone.
            Assert.Contains("Call you later", pop.Device.GetSMSMessages(2))
            ' Sending closes the replied-to pop-up, so one pop-up is left in the shared
            ' dictionary.
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 1)
            ' With the upper pop-up gone, the remaining one, pops(1), rests on the bottom edge of
            ' the screen's working area.
            Assert.Equal(My.Computer.Screen.WorkingArea.Bottom, pops(1).Bottom)
            pop = pops(1)
            ' The close button only closes the pop-up: the dictionary empties and no contact card
            ' opens.
            click("btnClose")
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 0)
            Assert.Empty(Application.OpenForms.OfType(Of AirClient.frmCallInfo)())
            ' Rewrites the same c.json with a number that has no conversation, which sends the
            ' reply down the path that uses the bare number.
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming", "c.json"), "{""type"":""call"",""number"":""+15559876"",""state"":""missed""}")
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 1)
            pop = AirClient.frmMsgBase.mDicCallMissFrm.Values.Single()
            click("btnMoreAction1")
            pop.SendContent = "Who is this?"
            click("btnSend")
            ' With no conversation to read, the reply is checked in the phone's sms.json: an entry
            ' with that number and that content.
            Assert.Contains(Newtonsoft.Json.Linq.JArray.Parse(IO.File.ReadAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "sms.json"))),
                            Function(m) CStr(m("PhoneNumber")) = "+15559876" AndAlso CStr(m("Content")) = "Who is this?")
            ' Enter in the reply box sends the reply too.
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 0)
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming", "c.json"), "{""type"":""call"",""number"":""+15559876"",""state"":""missed""}")
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 1)
            pop = AirClient.frmMsgBase.mDicCallMissFrm.Values.Single()
            click("btnMoreAction1")
            pop.SendContent = "Sent with Enter"
            ' Both key events are raised, so the send works whichever of the two the reply box
            ' reacts to.
            For Each key In {"OnKeyDown", "OnKeyUp"}
                GetType(Control).GetMethod(key, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(pop.Controls.Find("txtSendContent", True)(0), {New KeyEventArgs(Keys.Enter)})
            Next
            Assert.Contains(Newtonsoft.Json.Linq.JArray.Parse(IO.File.ReadAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "sms.json"))),
                            Function(m) CStr(m("Content")) = "Sent with Enter")
            ' The pointer on a pop-up keeps it past its time; once the pointer has left, it closes after its time.
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming", "c.json"), "{""type"":""call"",""number"":""+15559876"",""state"":""missed""}")
            WaitFor(Function() AirClient.frmMsgBase.mDicCallMissFrm.Count = 1)
            pop = AirClient.frmMsgBase.mDicCallMissFrm.Values.Single()
            mouse("picIcon", "OnMouseEnter")
            ' CloseTime is cut to 100 only after the pointer has entered. The 500 ms wait that
            ' follows shows the pointer keeps the pop-up open past that time.
            pop.CloseTime = 100
            Dim sw As Stopwatch = Stopwatch.StartNew()
            WaitFor(Function() sw.ElapsedMilliseconds > 500)
            Assert.False(pop.IsDisposed)
            ' The real cursor is moved to the screen's origin, away from the pop-up, before the
            ' leave event is raised.
            Cursor.Position = Drawing.Point.Empty
            mouse("picIcon", "OnMouseLeave")
            WaitFor(Function() pop.IsDisposed)
            Assert.True(pop.IsDisposed)
            ' A reply sent while the phone is out of reach leaves the pop-up and its text, and the program.
            IO.File.WriteAllText(IO.Path.Combine(data, "phones", "9A271FFAZ00", "incoming", "c.json"), "{""type"":""call"",""number"":""+15559876""}")
            WaitFor(Function() AirClient.frmMsgBase.mDicCallRingingFrm.Count = 1)
            pop = AirClient.frmMsgBase.mDicCallRingingFrm.Values.Single()
            click("btnMoreAction1")
            pop.SendContent = "Later"
            server.Stop()
            click("btnSend")
            Assert.False(pop.IsDisposed)
            ' Restarted on the same port with the same data so that the existing socket reaches it
            ' again.
            server = New PhoneServer(New Uri(url).Port, data)
            server.Start()
            ' Removing the phone's folder takes it off the account; the wait lasts until the
            ' device list shows only the other phone.
            IO.Directory.Delete(IO.Path.Combine(data, "phones", "9A271FFAZ00"), True) ' so does one sent once the phone is taken off the account
            WaitFor(Function() DesktopCachedData.Instance.AirSocket.DeviceController.GetDevices().Count = 1)
            click("btnSend")
            Assert.False(pop.IsDisposed)
            Application.OpenForms.OfType(Of AirClient.frmMsgBase)().ToList().ForEach(Sub(f) f.Close())
            main.Close()
        Finally
            ' By this point server may be the restarted instance, and that is the one stopped.
            server.Stop()
            IO.Directory.Delete(data, True)
        End Try
    End Sub
End Class
