Imports quameVik.Android
Imports quameVik.CoreFoundation

''' <summary>
''' The SMS page's joins to its host and controls: it follows the phone the host chooses, sends the typed
''' text into the open conversation, and lists a conversation's messages as "&gt;" sent / "&lt;" received;
''' New message opens a conversation with numbers (or contacts' names), Emoji the emoji groups.
''' </summary>
Partial Public Class frmAndroidSMS

    Public Overrides Sub SelecteDevice(device As AirDevice)
        MyBase.SelecteDevice(device)
        SelectedDevice(device)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If mSmcSMSMessageControl Is Nothing OrElse rtxtSMSMessage.Text.Trim().Length = 0 Then Return
        If mSmcSMSMessageControl.SendNewMessage(rtxtSMSMessage.Text) Then rtxtSMSMessage.Clear()
    End Sub

    ''' <summary>
    ''' Runs a change of the page on its own thread (at once when on it); a page already closed takes none.
    ''' </summary>
    Private Sub OnPage(act As Action)
        If Me.IsDisposed OrElse Not Me.IsHandleCreated Then Return
        If Me.InvokeRequired Then Me.BeginInvoke(act) Else act()
    End Sub

    ''' <summary>
    ''' A message was sent: the conversation's row shows it; a new message opens the conversation it went into.
    ''' </summary>
    Private Sub mSmcSMSMessageControl_MessageChange(dev As AirDevice, smsGroup As AirSMSGroup)
        OnPage(Sub()
                   If mSmcSMSMessageControl IsNot Nothing AndAlso mSmcSMSMessageControl.IsNewMessage Then SetSMSMessageControl(smsGroup)
                   RefreshSMSGroupSelect(dev, smsGroup.uuid)
               End Sub)
    End Sub

    Private Sub lstSMSMessage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstSMSMessage.SelectedIndexChanged
        RefreshBtnRemove()
    End Sub

    Private Sub btnNewMessage_Click(sender As Object, e As EventArgs) Handles btnNewMessage.Click
        ShowNewMessage("")
    End Sub

    ''' <summary>
    ''' Asks for the numbers (or contacts' names, separated by ";") of a new message.
    ''' </summary>
    Public Sub ShowNewMessage(strNumber As String)
        If Me.CurrentDevice Is Nothing Then Return
        txtNewNumber.Text = strNumber
        pnlNewMessage.Visible = True
        txtNewNumber.Focus()
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim contacts As List(Of NewMessageContact)
        Try
            contacts = txtNewNumber.Text.Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) ToNewMessageContact(s.Trim())).ToList()
        Catch ex As InvalidOperationException
            Logger.WriteLine(ex) ' the phone does not answer: a contact's name cannot be told from a number
            Return
        End Try
        If contacts.Count = 0 Then Return
        pnlNewMessage.Visible = False
        mSgcSMSGroupControl.lstGroups.ClearSelected()
        mSgcSMSGroupControl_NewMessageGroupSelectedEvent(Me.CurrentDevice, New AirSMSGroup With {.ContactName = txtNewNumber.Text}, contacts)
        rtxtSMSMessage.Focus()
    End Sub

    ''' <summary>
    ''' A contact's name stands for its first number; anything else is taken as the number.
    ''' </summary>
    Private Function ToNewMessageContact(strEntry As String) As NewMessageContact
        Dim contact = Me.CurrentDevice.Contacts.Values.FirstOrDefault(Function(c) String.Equals(c.DisplayName, strEntry, StringComparison.OrdinalIgnoreCase) AndAlso c.PhoneItems.Count > 0)
        Return New NewMessageContact With {.Name = If(contact?.DisplayName, strEntry), .Number = If(contact?.PhoneItems(0).Value, strEntry)}
    End Function

    Private mEmojiManager As EmojiGroupManager
    Private mEmojiPicker As ToolStripDropDown

    ''' <summary>
    ''' Opens the emoji groups, a tab each, above the button.
    ''' </summary>
    Private Sub btnFace_Click(sender As Object, e As EventArgs) Handles btnFace.Click
        If mEmojiPicker Is Nothing Then
            mEmojiManager = New EmojiGroupManager()
            Dim tabs As New TabControl With {.Size = New Size(23 * 25 + 10, 8 * 25 + 30)}
            For Each type As EmojiGroupType In [Enum].GetValues(GetType(EmojiGroupType))
                If type = EmojiGroupType.None Then Continue For
                Dim ctl As New EmojiGroupControl(type) With {.Dock = DockStyle.Fill}
                AddHandler ctl.EmojiSelected, AddressOf Emoji_Selected
                tabs.TabPages.Add(type.ToString())
                tabs.TabPages(tabs.TabCount - 1).Controls.Add(ctl)
            Next
            mEmojiPicker = New ToolStripDropDown()
            mEmojiPicker.Items.Add(New ToolStripControlHost(tabs))
        End If
        mEmojiPicker.Show(btnFace, New Point(btnFace.Width - mEmojiPicker.Width, -mEmojiPicker.Height))
    End Sub

    ''' <summary>
    ''' The chosen emoji goes into the input box where the cursor is.
    ''' </summary>
    Private Sub Emoji_Selected(sender As Object, e As AirEventArgs(Of Integer))
        mEmojiManager.SetEmojiGroup(CType(sender, EmojiGroupControl).Type)
        Try
            rtxtSMSMessage.SelectedText = mEmojiManager.GetEmojiCode(e.Data)
        Catch ex As IndexOutOfRangeException
            Return ' a cell past the group's last emoji holds none
        End Try
        mEmojiPicker.Close()
        rtxtSMSMessage.Focus()
    End Sub

    Private Sub lstSMSMessage_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstSMSMessage.Format
        Dim sms = DirectCast(e.ListItem, SMSMessage)
        e.Value = String.Format("{0} {1:g}  {2}", If(sms.SMSType = SMSType.Sent, ">", "<"), sms.SendDate, sms.Content)
    End Sub
End Class
