' Keeps one SMSMessageControl per phone serial number and conversation uuid in a shared dictionary
' that GetSMSMessageControl fills. When a device comes from a different socket owner, it also
' moves the shared CallBack handler to that owner. GetShowSMSMessage shows a conversation, and a
' pushed NewSMS event travels through mSocket_CallBack to the matching control; both end in a
' background read that merges newer messages by MsgID. A message sent in an existing conversation
' is first added locally with a negative MsgID. It is then queued to one shared worker thread, and
' afterwards RefreshGroup swaps the negative id for the phone's id. Deletions run on their own
' thread and change the local list only after the phone confirms them. The group's
' ListSMSMessageInfo is the state every path shares, and it is locked on itself around snapshots,
' removals, merges and id swaps.
Imports System.Threading
Imports quameVik.CoreFoundation
Imports quameVik.Android

Partial Public Class SMSMessageControl
    '单个联系人下的短信，是专属的，所以增加发送短信的事件;同时增加删除短信的事件
#Region "全局变量与属性"
#Region ""
    '每个联系人对应一个AirSMSGroup

    '第一个键值对是：设备的序列号
    '第二个键是短信组。
    '列是每个短信组对应的SMSMessageControl。从最下面开始的20条短信
    Private Shared mDicSMSMessageControl As Dictionary(Of String, Dictionary(Of String, SMSMessageControl)) = New Dictionary(Of String, Dictionary(Of String, SMSMessageControl))()

    Private Shared mLanguage As LanguageInterface = Nothing
#End Region

#Region "发送和获取历史短信作为共享变量，统一管理"
    '将获取之前的消息放入一个队列中，再统一发送
    Private Shared mQuGetMessageBefore As Queue(Of SMSMessageControl) = New Queue(Of SMSMessageControl)
    Private Shared mThrGetSMSMessageBefore As Thread = Nothing
    '新消息的发送提示
    Private Shared mThrClearUnreadGroup As Thread = Nothing
    Private Shared mQuClearUnreadGroup As Queue(Of SMSMessageControl) = New Queue(Of SMSMessageControl)
    ''' <summary>
    ''' The single worker that drains mQuSendSMS. It is Nothing while no worker runs; SendSMS checks
    ''' this to start one, and QueueSendSMS sets it back under the queue lock once the queue is
    ''' empty.
    ''' </summary>
    Private Shared mThrSendSMS As Thread = Nothing
    '联系人发送短信队列
    Private Shared mQuSendSMS As Queue(Of Object()) = New Queue(Of Object())
#End Region

#Region "私有变量"
    ''' <summary>
    ''' Each DeleteSMSMessage call replaces this with a fresh thread, and earlier deletion threads
    ''' keep running on their own.
    ''' </summary>
    Private mThrDeleteSMS As Thread
    '每个短信管理对应的组
    Private mGroup As AirSMSGroup
    ''' <summary>
    ''' Replaced on every refresh, like mThrDeleteSMS, so several reads of newer messages can
    ''' overlap.
    ''' </summary>
    Private mThrGetSMSMessageAfter As Thread
    Private mSMSGroupControl As SMSGroupControl
    '判断是否是新消息
    Private mIsNewMessage As Boolean

    ''' <summary>
    ''' 记录最新的联系人和手机号的集合
    ''' </summary>
    Private mDicNewMessagePhoneName As Dictionary(Of String, String)
    ''' <summary>
    ''' 新的消息联系人集合
    ''' </summary>
    Public mListNewMessageContact As List(Of NewMessageContact)
    '本组最小短信发出的时间
    Private mMinTimestamp As Long
    '本组最大短信发出的时间
    Private mMaxTimestamp As Long
    '本组选中的时间
    Private mSelectMinTimestamp As Long
    '是否被选择
    Private mBlnIsSelected As Boolean
    '是否已经取够了
    Private mBlnHaveGetToEnd As Boolean

    '如果是新消息，则记录获取了多少？
    Private inGetSMSMessageCount As Integer
    '短信草稿
    Private strNewMessageContent As String
    Private blnSending As Boolean

    ''' <summary>
    ''' The socket owner whose CallBack event is currently hooked. Comparing against it lets
    ''' GetSMSMessageControl notice that a device belongs to a different owner.
    ''' </summary>
    Public Shared Property Socket As AirSocket

    Public Shared Property Language As LanguageInterface
        Get
            Return Nothing
        End Get
        Set(ByVal value As LanguageInterface)
        End Set
    End Property

    ''' <summary>
    ''' 获取设备
    ''' </summary>
    Public Property Device As AirDevice

    Public Property Group As AirSMSGroup
        Get
            Return mGroup
        End Get
        Set(ByVal value As AirSMSGroup)
            mGroup = value
        End Set
    End Property

    Public Property MaxTimestamp As Long
        Get
            Return 0L
        End Get
        Set(ByVal value As Long)
        End Set
    End Property

    Public Property MinTimestamp As Long
        Get
            Return 0L
        End Get
        Set(ByVal value As Long)
        End Set
    End Property

    ''' <summary>
    ''' 获取此通信录下的所有短信
    ''' </summary>
    Public Property ListSMSMessage As List(Of SMSMessage)

    Public Property BlnHaveGetToEnd As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property IsNewMessage As Boolean
        Get
            Return mIsNewMessage
        End Get
        Set(ByVal value As Boolean)
            mIsNewMessage = value
        End Set
    End Property

    Public Property ListNewMessageContact As List(Of NewMessageContact)
        Get
            Return mListNewMessageContact
        End Get
        Set(ByVal value As List(Of NewMessageContact))
            mListNewMessageContact = value
        End Set
    End Property

    Public Property IsSelected As Boolean
        Get
            Return True
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Property NewMessageContent As String
        Get
            Return Nothing
        End Get
        Set(ByVal value As String)
        End Set
    End Property

#End Region

#End Region

    ''' <summary>
    ''' Private, so controls come only from GetSMSMessageControl, which caches one per serial number
    ''' and group uuid.
    ''' </summary>
    Private Sub New(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        Me.Device = dev
        mGroup = smsGroup
    End Sub

    ''' <summary>
    ''' The conversation's control, kept while the program runs; the pushes of the account that the phone
    ''' belongs to reach it (a new sign-in drops the controls of the last one).
    ''' </summary>
    Public Shared Function GetSMSMessageControl(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup) As SMSMessageControl
        ' The same lock guards the socket switch, the lookup and the creation, so two threads
        ' asking for the same pair cannot make two controls or hook the handler twice.
        SyncLock mDicSMSMessageControl
            ' A reference comparison. When the owner differs, the old handler is detached first so
            ' its pushes stop arriving, and then every cached control for every device is dropped
            ' before the new owner is hooked.
            If Socket IsNot dev.AirSocket.Owner Then
                If Socket IsNot Nothing Then RemoveHandler Socket.CallBack, AddressOf mSocket_CallBack
                mDicSMSMessageControl.Clear()
                Socket = dev.AirSocket.Owner
                AddHandler Socket.CallBack, AddressOf mSocket_CallBack
            End If
            ' A two-level lookup. Serial "A" with uuid "g1" creates the inner dictionary and the
            ' control on the first call; the next call with the same pair returns that same
            ' instance.
            If Not mDicSMSMessageControl.ContainsKey(dev.SerialNumber) Then mDicSMSMessageControl(dev.SerialNumber) = New Dictionary(Of String, SMSMessageControl)
            Dim dicGroup = mDicSMSMessageControl(dev.SerialNumber)
            If Not dicGroup.ContainsKey(smsGroup.uuid) Then dicGroup(smsGroup.uuid) = New SMSMessageControl(dev, smsGroup)
            Return dicGroup(smsGroup.uuid)
        End SyncLock
    End Function

    ''' <summary>
    ''' The control of the conversation a new message went into (inContactGroupId, as the phone answered the send).
    ''' </summary>
    Private Shared Function GetSMSMessageControlFromContact(ByVal dev As AirDevice, ByVal strContactName As String, ByVal inContactGroupId As Integer, ByVal strContactPhone As String, ByVal strContent As String) As SMSMessageControl
        ' A temporary AirSMSGroup is built from the contact and the group id the send returned.
        ' The cached control for that group's uuid is reused if it exists; otherwise a new control
        ' is created around this group.
        Return GetSMSMessageControl(dev, New AirSMSGroup With {.GroupId = inContactGroupId, .ContactName = strContactName, .ContactPhoneNumber = strContactPhone, .Summary = strContent})
    End Function

    Public Shared Sub RemoveSMSMessageControl(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        SyncLock mDicSMSMessageControl
            ' Removes only that one control; the serial's inner dictionary stays, even when it is
            ' left empty.
            If mDicSMSMessageControl.ContainsKey(dev.SerialNumber) Then mDicSMSMessageControl(dev.SerialNumber).Remove(smsGroup.uuid)
        End SyncLock
    End Sub

#Region "联系人短信事件,终于可以出去睡觉了"
    ''' <summary>
    ''' 删除失败时的提示
    ''' </summary>
    ''' <remarks></remarks>
    Public Event DeleteSMSMessageFailureEvent As SMSMessageNotificationHandler
    ''' <summary>
    ''' 删除短信成功的事件
    ''' </summary>
    ''' <remarks></remarks>
    Public Event DeleteSMSMessageSucceedEvent As DeleteSMSMessageSucceedHandler
    ''' <summary>
    ''' 增加短信
    ''' </summary>
    ''' <remarks></remarks>
    Public Event AddBeforeMessageEvent As AddBeforeMessageHandler

    ''' <summary>
    ''' 过来的短信
    ''' </summary>
    ''' <remarks></remarks>
    Public Event AddAfterMessageEvent As AddAfterMessageHandler

    ''' <summary>
    ''' 更新短信的状态
    ''' </summary>
    ''' <remarks></remarks>
    Public Event UpdateMessageStatusEvent As UpdateMessageStatusHandler
    Public Event MessageChange As MessageChangeHandler

    ''' <summary>
    ''' 获取短信失败之后发生的事件
    ''' </summary>
    Public Event FailureGetSMSMessageEvent As SMSMessageNotificationHandler

    ''' <summary>
    ''' 获取到历史的最低端的时候
    ''' </summary>
    Public Event HaveGetToEndEvent As HaveGetToEndHandler

    ''' <summary>
    ''' 开始第一次获取短信的时候
    ''' </summary>
    Public Event StartGetSMSMessageEvent As SMSMessageNotificationHandler

    ''' <summary>
    ''' 第一次获取完短信的时候
    ''' </summary>
    Public Event EndGetSMSMessageEvent As SMSMessageNotificationHandler

    ''' <summary>
    ''' 没有选中的联系人的时候发生的事件
    ''' </summary>
    Public Event NoSelectedContactEvent As SMSMessageNotificationHandler

#End Region


#Region "增加短信"

    ''' <summary>
    ''' 获取短信状态的改变
    ''' </summary>
    ''' <param name="dev"></param>
    ''' <param name="smsGroup"></param>
    ''' <param name="smsMessage"></param>
    ''' <param name="smsStatus"></param>
    ''' <remarks></remarks>
    Public Sub OnUpdateMessageStatusEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal smsMessage As SMSMessage, ByVal smsStatus As MessageStatus)
        ' Lets outside code raise the status event. An exception thrown by a handler is logged
        ' against Socket and goes no further.
        Try
            RaiseEvent UpdateMessageStatusEvent(dev, smsGroup, smsMessage, smsStatus)
        Catch ex As Exception
            AirLogClient.Log(Socket, AirLogLevel.Exception, "SMSMessageControl OnUpdateMessageStatusEvent" & ex.ToString())
        End Try
    End Sub

#End Region

#Region "获取"
    Public Shared Sub ClearSMSMessage()
    End Sub

    Public Sub GetSMSMessageBefore(ByVal lnSelectMinTimestamp As Long)
    End Sub

    ''' <summary>
    ''' Shows the messages read so far and asks the phone for those that came since.
    ''' </summary>
    Public Sub GetShowSMSMessage()
        ' When the conversation already holds messages, handlers receive a copy taken under the
        ' list lock, so background merges cannot change the list while the handlers read it.
        If Me.Group.ListSMSMessageInfo.Count > 0 Then
            Dim listSMSMessage As List(Of SMSMessage)
            SyncLock Me.Group.ListSMSMessageInfo
                listSMSMessage = Me.Group.ListSMSMessageInfo.ToList()
            End SyncLock
            RaiseEvent AddBeforeMessageEvent(Me.Device, Me.Group, listSMSMessage, Me.Group.MaxTimestamp)
            ' After the cached messages are shown, the phone is asked on a background thread for
            ' any that arrived since.
            RefreshAfterSMS()
            Return
        End If
        Try
            ' With an empty list, the read happens on the caller's thread. A failure in the
            ' request, in parsing or in an AddBeforeMessageEvent handler is logged and reported
            ' through FailureGetSMSMessageEvent.
            AddListSMSMessageBefore(AirSMSMessageResult.ParseSMSMessageResult(Mgr.GetSMSMessages(Me.Group.GroupID)).ListSMSMessage)
        Catch ex As Exception
            Logger.WriteLine(ex)
            RaiseEvent FailureGetSMSMessageEvent(Me.Device, Me.Group)
        End Try
    End Sub

#End Region

#Region "发送新消息,考虑到可以发送图片，所以发送短信，表情"
    Public Function SendNewMessage(ByVal strContent As String) As Boolean
        ' In new-message mode the text goes to every contact in mListNewMessageContact; otherwise
        ' it goes into this control's own conversation.
        Return If(mIsNewMessage, SendSMSMessageNewGroup(strContent), SendSMSMessageUnNewGroup(strContent))
    End Function


    ''' <summary>
    ''' 重发按钮处理
    ''' </summary>
    ''' <param name="sendSMS"></param>
    ''' <remarks></remarks>
    Public Function SendRetryMessage(ByVal sendSMS As SMSMessage)
        Dim taskId As Object
        Dim smsMessage As SMSMessage

        '更新短信状态  MessageStatus.Sending(1)//发送中
        sendSMS.Status = MessageStatus.Sending
        ' The message is marked Sending, and the UI is told, before the synchronous send, so the
        ' retry shows at once.
        RaiseEvent UpdateMessageStatusEvent(Me.Device, Me.Group, sendSMS, sendSMS.Status)
        '重新发送短信
        taskId = Mgr.SendSMS(Me.Group.GroupID, sendSMS.Body)
        '发送短信的任务ID，是为了跟踪短信是否发送成功
        '如果发送失败，则显示未发出去的短信
        '这里修改了短信的ID
        '更改ID,也更改了最新的时间？？
        smsMessage = Me.GetSMSByID(sendSMS.Id)
        '将之前的时间拿过来，代表他们是同一条短信
        smsMessage.Timestamp = sendSMS.Timestamp
        ' The task id from Mgr.SendSMS is attached to the message with the same Id in the group,
        ' and that message keeps the original timestamp.
        smsMessage.TaskId = taskId
        'SendSMSSucceed显示在界面上，重新设置界面上的ID
        RaiseEvent UpdateMessageStatusEvent(Me.Device, Me.Group, smsMessage, smsMessage.Status)

    End Function

    ''' <summary>
    ''' Deletes the messages (their ids) from the phone and from the conversation.
    ''' </summary>
    Public Sub DeleteSMSMessage(ByVal listSMSMessage As List(Of String))
        ' Runs on a background thread so the caller is not held up while the phone answers.
        mThrDeleteSMS = New Thread(AddressOf ThreadDeleteSMSMessage) With {.IsBackground = True}
        mThrDeleteSMS.Start(listSMSMessage)
    End Sub

    Private Sub ThreadDeleteSMSMessage(ByVal objListSMSMessage As Object)
        Dim listSMSMessage = CType(objListSMSMessage, List(Of String))
        ' The ids are string text parsed to integers as Mgr.DeleteSMS enumerates them, so every id
        ' must be numeric.
        If Mgr.DeleteSMS(Me.Group.GroupID, listSMSMessage.Select(AddressOf Integer.Parse)) Then
            ' The local list changes only after the phone confirms the deletion, so a refused
            ' deletion leaves the conversation as it was.
            RemoveDeleteSMSMessage(listSMSMessage)
            RaiseEvent DeleteSMSMessageSucceedEvent(Me.Device, Me.Group, listSMSMessage)
        Else
            RaiseEvent DeleteSMSMessageFailureEvent(Me.Device, Me.Group)
        End If
    End Sub

    Public Sub RemoveDeleteSMSMessage(ByVal listSMSMessage As List(Of String))
        SyncLock Me.Group.ListSMSMessageInfo
            ' Matches on the Id string; ids that are not in the list are ignored.
            Me.Group.ListSMSMessageInfo.RemoveAll(Function(sms) listSMSMessage.Contains(sms.Id))
        End SyncLock
    End Sub

#End Region

#Region "短信操作完需要的内容-之前"
    ''' <summary>
    ''' 获取组全局唯一的id
    ''' </summary>
    ''' <param name="strID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetSMSByID(ByVal strID As String) As SMSMessage
        ' A linear search that ends without a Return when no message has that Id, so the result is
        ' then Nothing.
        For Each smsMessage In Me.Group.ListSMSMessageInfo
            If smsMessage.Id = strID Then
                Return smsMessage
            End If
        Next
    End Function

    Public Function SendSMSMessageUnNewGroup(ByVal strContent As String) As Boolean
        ' Local messages get negative MsgIDs: with 5 messages held, this one becomes -5 - 1 = -6.
        ' RefreshGroup looks for MsgID < 0 to find messages that are still waiting for the phone's
        ' id. The timestamp is in Unix milliseconds.
        Dim sms As New SMSMessage With {.MsgID = -Me.Group.ListSMSMessageInfo.Count - 1, .GroupID = Me.Group.GroupID, .Body = strContent,
            .SMSType = SMSType.Sent, .Status = MessageStatus.Sending, .PhoneNumber = Me.Group.ContactPhoneNumber, .SendDate = Now,
            .Timestamp = DateTimeOffset.Now.ToUnixTimeMilliseconds()}
        ' Added and shown as Sending before it is queued, so it appears at once. True is returned
        ' because the actual send happens later on the worker.
        AddOneMessage(sms)
        SendSMS(Me, sms)
        Return True
    End Function

    ''' <summary>
    ''' A new message: sent to each chosen number; each goes into its conversation, a new one when the number had none;
    ''' the conversations are told once all are sent.
    ''' </summary>
    Private Function SendSMSMessageNewGroup(ByVal strContent As String) As Boolean
        Dim listCon As List(Of SMSMessageControl)
        Try
            ' Select is lazy, and ToList forces every send inside this Try, one contact after
            ' another. If one send throws InvalidOperationException, the contacts before it have
            ' already been sent, yet False is returned and no MessageChange is raised. Other
            ' exception types propagate to the caller.
            listCon = mListNewMessageContact.Select(Function(contact) GetSMSMessageControlFromContact(Me.Device, contact.Name, Mgr.SendSMS(contact.Number, strContent), contact.Number, strContent)).ToList()
        Catch ex As InvalidOperationException ' the phone does not answer (a WebException is one): the text stays
            Logger.WriteLine(ex)
            Return False
        End Try
        For Each con In listCon
            ' Raised on this compose control once per target conversation, passing that target's
            ' group.
            RaiseEvent MessageChange(Me.Device, con.Group)
        Next
        Return True
    End Function

    ''' <summary>
    ''' 增加一条短信
    ''' </summary>
    ''' <param name="smsMessage"></param>
    ''' <remarks></remarks>
    Private Sub AddOneMessage(ByVal smsMessage As SMSMessage)

        '增加短信
        If Me.Group.Exists(smsMessage.Timestamp) Then
            ' A message whose timestamp the group already has only gets its status refreshed; it
            ' is not added a second time.
            RaiseEvent UpdateMessageStatusEvent(Me.Device, Me.Group, smsMessage, smsMessage.Status)
        Else
            ' A new message is appended, and its own timestamp is passed as the bound in
            ' AddAfterMessageEvent.
            Me.Group.AddListSMSMessage(smsMessage)
            RaiseEvent AddAfterMessageEvent(Me.Device, Me.Group, New List(Of SMSMessage)({smsMessage}), smsMessage.Timestamp)
        End If
    End Sub
#Region "发送后，统一ID"
    ''' <summary>
    ''' A message sent from here takes the id the phone gave it, so the phone's copy is not shown twice.
    ''' </summary>
    Private Sub RefreshGroup()
        ' Reads the whole conversation synchronously on the send worker's thread.
        Dim phone = AirSMSMessageResult.ParseSMSMessageResult(Mgr.GetSMSMessages(Me.Group.GroupID)).ListSMSMessage
        SyncLock Me.Group.ListSMSMessageInfo
            For Each sms In Me.Group.ListSMSMessageInfo.Where(Function(m) m.MsgID < 0)
                ' The Exists check stops two local copies of one text from taking the same phone
                ' id. With local "ok" messages at -3 and -4 and phone sent messages 10 and 11, -3
                ' becomes 10; 10 is then already in the list, so -4 becomes 11.
                Dim same = phone.FirstOrDefault(Function(p) p.SMSType = SMSType.Sent AndAlso p.Content = sms.Content AndAlso Not Me.Group.ListSMSMessageInfo.Exists(Function(m) m.MsgID = p.MsgID))
                ' A local message with no match keeps its negative id until a later RefreshGroup
                ' finds one.
                If same IsNot Nothing Then sms.MsgID = same.MsgID
            Next
        End SyncLock
        RefreshGroupContent()
    End Sub

    ''' <summary>
    ''' The conversation's row shows its last message.
    ''' </summary>
    Private Sub RefreshGroupContent()
        ' The summary is the last message in list order. Last throws InvalidOperationException
        ' when the list is empty.
        Me.Group.Summary = Me.Group.ListSMSMessageInfo.Last().Content
        RaiseEvent MessageChange(Me.Device, Me.Group)
    End Sub

#End Region

#Region "不用发送和删除操作，统一清空"
    Private Sub ClearUnread()
    End Sub

#End Region

#Region "等待 通知的消息读完 或者总时长 则都不去清空"
    Private Sub ThreadClearUnreadGroup()
    End Sub

#End Region

#End Region

#Region "将需要清空的消息加入队列"
    Private Shared Sub AddClearUnreadGroup(ByVal conSmsMessage As SMSMessageControl)
    End Sub

    Private Shared Sub StartClearUnreadGroup(ByVal conSmsMessage As SMSMessageControl)
    End Sub

    Private Shared Sub ClearUnreadGroup()
    End Sub

#End Region
#Region "获取短信Message多线程方法，节省domo瘦身"

    Private Shared Sub GetSMSMessageBefore(ByVal conSmsMessage As SMSMessageControl)
    End Sub

    Private Shared Sub QueueGetSMSMessageBefore()
    End Sub

    Private Sub ThreadGetSMSMessageBefore(ByVal objCount As Object)
    End Sub

#End Region

    Private Sub AddListSMSMessageBefore(ByVal addList As List(Of SMSMessage))
        ' Older messages are inserted at index 0, which keeps the list ordered oldest first.
        Me.Group.ListSMSMessageInfo.InsertRange(0, addList)
        RaiseEvent AddBeforeMessageEvent(Me.Device, Me.Group, addList, Me.Group.MaxTimestamp)
    End Sub

    ''' <summary>
    ''' Adds the phone's messages that the conversation does not hold yet.
    ''' </summary>
    Private Sub AddListSMSMessageAfter(ByVal longMin As Long, ByVal addList As List(Of SMSMessage))
        Dim added As List(Of SMSMessage)
        SyncLock Me.Group.ListSMSMessageInfo
            ' Deduplicates by MsgID because the phone returns the whole conversation. If ids 1 to
            ' 5 are held and the phone sends 1 to 7, only 6 and 7 are added.
            added = addList.Where(Function(sms) Not Me.Group.ListSMSMessageInfo.Exists(Function(m) m.MsgID = sms.MsgID)).ToList()
            Me.Group.ListSMSMessageInfo.AddRange(added)
        End SyncLock
        ' Raised after the lock is released, so handlers do not run while holding the list lock.
        ' Nothing is raised when there is nothing new.
        If added.Count > 0 Then RaiseEvent AddAfterMessageEvent(Me.Device, Me.Group, added, longMin)
    End Sub

    Private Function CheckListSMSMessage() As Boolean
        Return True
    End Function

    Private Sub GetSMSMessageAfter(ByVal minTimestamp As Long)
        ' The Long is boxed to pass through ParameterizedThreadStart, and each call starts its own
        ' thread.
        mThrGetSMSMessageAfter = New Thread(AddressOf ThreadGetSMSMessageAfter) With {.IsBackground = True}
        mThrGetSMSMessageAfter.Start(minTimestamp)
    End Sub

    Private Sub ThreadGetSMSMessageAfter(ByVal objMinTimestamp As Object)
        Try
            ' The full list is fetched every time; the timestamp is only forwarded to the event.
            ' Failures are logged and nothing else happens.
            AddListSMSMessageAfter(objMinTimestamp, AirSMSMessageResult.ParseSMSMessageResult(Mgr.GetSMSMessages(Me.Group.GroupID)).ListSMSMessage)
        Catch ex As Exception
            Logger.WriteLine(ex)
        End Try
    End Sub

    ''' <summary>
    ''' 发送短信
    ''' </summary>
    ''' <param name="conSMSMessage"></param>
    ''' <param name="sendSMS"></param>
    ''' <remarks></remarks>
    Public Shared Sub SendSMS(ByVal conSMSMessage As SMSMessageControl, ByVal sendSMS As SMSMessage)
        '将短信发送一个线程
        SyncLock mQuSendSMS
            ' Each item pairs the control with its message, so one worker can serve every
            ' conversation.
            mQuSendSMS.Enqueue({conSMSMessage, sendSMS})
        End SyncLock

        ' The first check skips the lock when a worker already exists. The second check, under the
        ' same lock the worker uses to clear the field, keeps a second worker from being started.
        If mThrSendSMS Is Nothing Then

            SyncLock mQuSendSMS
                If mThrSendSMS Is Nothing Then
                    mThrSendSMS = New Thread(New ParameterizedThreadStart(AddressOf QueueSendSMS))
                    mThrSendSMS.IsBackground = True
                    ' The argument is not read by QueueSendSMS; the worker takes everything from
                    ' the queue.
                    mThrSendSMS.Start(sendSMS)
                End If
            End SyncLock
        End If

    End Sub

    Private Shared Sub QueueSendSMS()
        ' The Count check and the clearing of mThrSendSMS happen under one lock. An enqueue
        ' therefore either lands before the check and is dequeued, or lands after it and finds the
        ' field Nothing, which starts a new worker.
        Do
            Dim item As Object()
            SyncLock mQuSendSMS
                If mQuSendSMS.Count = 0 Then
                    mThrSendSMS = Nothing
                    Return
                End If
                item = mQuSendSMS.Dequeue()
            End SyncLock
            Try
                ' Messages are sent one at a time in the order they were queued. A send that
                ' throws is logged, and the worker moves on to the next item.
                CType(item(0), SMSMessageControl).ThreadSendSMS(CType(item(1), SMSMessage))
            Catch ex As Exception
                Logger.WriteLine(ex)
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' 发送短信
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ThreadSendSMS(ByVal sendSMS As SMSMessage)

        '判断用户组是新用户组还是老用户组
        '在发送短信的时候，短信不添加到队列中，而是现实在右侧，等到发送完了之后，在显示在聊天组中
        '当然最好的解决方法是将组个人建立模型，如果这个人存在，他也一定属于某个组
        '避免竞争（边发短信，边改变list:短信linklist列表），这个会话过期时间，可以设置为收到短信速度，以及发短信速度的

        Dim taskId = Mgr.SendSMS(Me.Group.GroupID, sendSMS.Body)
        '发送短信的任务ID，是为了跟踪短信是否发送成功
        '如果发送失败，则显示未发出去的短信
        '这里修改了短信的ID
        '更改ID,也更改了最新的时间？？

        Dim smsMessage = Me.GetSMSByID(sendSMS.Id)
        '将之前的时间拿过来，代表他们是同一条短信
        smsMessage.Timestamp = sendSMS.Timestamp
        ' The phone's task id is stored on the group's copy of the message, found by Id.
        ' RefreshGroup then swaps in the phone's MsgID and updates the summary.
        smsMessage.TaskId = taskId
        RefreshGroup()

    End Sub
    ''' <summary>
    ''' 打点
    ''' </summary>
    ''' <param name="code"></param>
    ''' <param name="dev"></param>
    ''' <remarks></remarks>
    Public Shared Sub SendSendSMSStatistics(ByVal code As AirErrorCode, ByVal dev As AirDevice)
    End Sub

#Region "CallBack"
    Private Sub CallBack(ByVal e As AirEventArgs)
        ' The event's details are not used: any push leads to a full read of the conversation on a
        ' background thread.
        RefreshAfterSMS()
    End Sub

    ''' <summary>
    ''' Reads the messages that came since the last ones shown.
    ''' </summary>
    Private Sub RefreshAfterSMS()
        ' Group.MaxTimestamp is the bound handed to AddAfterMessageEvent for the messages that get
        ' added.
        GetSMSMessageAfter(Me.Group.MaxTimestamp)
    End Sub

    ''' <summary>
    ''' A message pushed from a phone reaches its conversation's control, when there is one.
    ''' </summary>
    Private Shared Sub mSocket_CallBack(ByVal sender As Object, ByVal e As AirEventArgs)
        ' Only NewSMS pushes are routed; all other event types are ignored.
        If e.EventType <> EventType.NewSMS Then Return
        Dim dicGroup As Dictionary(Of String, SMSMessageControl) = Nothing
        Dim con As SMSMessageControl = Nothing
        SyncLock mDicSMSMessageControl
            ' The groupid parameter is used as the inner key. A push for a serial number or
            ' conversation with no cached control is dropped.
            If Not mDicSMSMessageControl.TryGetValue(e.Device.SerialNumber, dicGroup) OrElse Not dicGroup.TryGetValue(e.Parameters!groupid, con) Then Return
        End SyncLock
        ' Called after the dictionary lock is released, so the refresh does not hold up other
        ' lookups.
        con.CallBack(e)
    End Sub

#End Region

#Region "快捷键"

#End Region

End Class
