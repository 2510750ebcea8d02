' Runs the phone-call window for one connected device. A number typed on the dial pad or in the
' history box goes straight to the phone as a call command. A batch list is dialled one number at
' a time on a background worker, which dequeues (row, number) pairs, hands each send to a
' short-lived second thread, then waits for the phone's dial-state callback to report the call
' ended before marking the row and moving on. mWaitBlock carries those two releases, while
' mPauseBlock and mState carry pause, resume and stop from the batch control. Closing the form
' sets mHasClose, detaches the callback and ends any running batch.
Imports System.Threading
Imports System.Windows.Forms

Imports quameVik.Android
Imports quameVik.Components
Imports Microsoft.Win32

Public Class frmPhoneCall
    Inherits frmAirBase

    '记录电话起始时间
    Private mCallStartTime As Long

    Private mCallThreadID As String
    ''' <summary>
    ''' Pairs of (row index in the batch control, phone number), filled from the batch list when a
    ''' batch starts and drained by the worker.
    ''' </summary>
    Private mPhoneQueue As Queue(Of Tuple(Of Integer, String))
    Private mIsPause As Boolean  '批量拨打时，暂停拨打
    ''' <summary>
    ''' Read by the batch worker at the top of each pass; set to Pause, Resume or Stop by the batch
    ''' control's handlers.
    ''' </summary>
    Private mState As DialState
    Private mCurrentPhoneNumber As String
    ''' <summary>
    ''' Set when the form closes; the batch worker checks it at the top of each pass and after a
    ''' pause.
    ''' </summary>
    Private mHasClose As Boolean
    Private mBlock As ManualResetEvent
    ''' <summary>
    ''' Used twice per batch call: first the send thread sets it once mCallResult is stored, then
    ''' OnDialState sets it when the call ends.
    ''' </summary>
    Private mWaitBlock As ManualResetEvent
    ''' <summary>
    ''' Reset to hold the batch worker on pause; set again on resume or stop so the worker can read
    ''' the new state.
    ''' </summary>
    Private mPauseBlock As ManualResetEvent
    Private mManualDialBlock As ManualResetEvent '手动拨号，创建新线程，等待获取call id
    ''' <summary>
    ''' True when the current send failed, so the worker skips waiting for an end event that will
    ''' never come; cleared after every number.
    ''' </summary>
    Private mIsSkip As Boolean
    ''' <summary>
    ''' Keyed by phone number; an entry means the phone reported that number answered. It is taken
    ''' from the batch control when a batch starts.
    ''' </summary>
    Private mSuccessNumber As Dictionary(Of String, Boolean)

    ''' <summary>
    ''' Guards BatchCall against starting a second worker; the worker clears it when its loop ends.
    ''' </summary>
    Private mIsBatchCalling As Boolean
    ''' <summary>
    ''' Written by the send thread and read by the batch worker after mWaitBlock is released; each
    ''' send overwrites it.
    ''' </summary>
    Private mCallResult As ExecuteResult
    Private mCallThread As System.Threading.Thread

    ''' <summary>
    ''' Id of the call the batch worker is waiting on; OnDialState ignores events for any other id.
    ''' </summary>
    Private mCurrentManualCallID As Long
    Private mCanceled As Boolean

    Private mConnectThreadID As String

    Private mAirImeConnecting As ucAirImeConnecting
    Private mAirImeConnectFailure As ucAirImeConnectedFailure

    Private mCameraRemotePermissionDenied As frmPhoneDataAuth
    Private mVersionTooLow As frmPhoneDataAuth

    Private mStats As Dictionary(Of String, AirPhoneCallInfo)
    Private App As IApplication
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Only app is checked for Nothing; dev is stored as given. The ApplyCallBackEvent subscription
    ''' made here is removed in BeforeFormClose.
    ''' </summary>
    Public Sub New(app As IApplication, dev As AirDevice)
        Me.New()

        If (app Is Nothing) Then
            Throw New ArgumentNullException("app is nothing")
        End If

        Me.App = app
        Me.mDev = dev

        AddHandler Me.ucBatchCall.SelectNumber, AddressOf OnSelectBatchCallNumber
        AddHandler Me.ucBatchCall.ImportNumbers, AddressOf OnImportBatchCallNumber
        AddHandler Me.ucBatchCall.StartCall, AddressOf OnStartBatchCall
        AddHandler Me.ucBatchCall.PauseCall, AddressOf OnPauseBatchCall
        AddHandler Me.ucBatchCall.ResumeCall, AddressOf OnResumeBatchCall
        AddHandler Me.ucBatchCall.EndCall, AddressOf OnEndBatchCall

        AddHandler Me.mDialPad.OnCall, AddressOf Me.OnCall
        AddHandler Me.mDialPad.OnPress, AddressOf Me.OnDial
        AddHandler Me.ucHistory.Enter, AddressOf Me.OnKeyEnter
        AddHandler Me.App.ApplyCallBackEvent, AddressOf Me.OnDialState
        Me.ShowDialPad()

        ' An empty queue until BatchCall replaces it with the batch list.
        Me.mPhoneQueue = New Queue(Of Tuple(Of Integer, String))()


    End Sub
    Private Sub OnSelectBatchCallNumber(sender As Object, e As AirEventArgs(Of String))
        Me.ShowPhoneNumber(e.Data)
    End Sub
    Private Sub OnImportBatchCallNumber(sender As Object, e As EventArgs)
        '从另外一个进程传回的电话号码
        Using frm As New frmImportPhoneNumbers(Me.App, Me.mDev)
            ' Numbers are appended only when the dialog returns OK; a cancelled import leaves the
            ' batch list unchanged.
            If frm.ShowDialog(Me) = DialogResult.OK Then frm.Numbers.ForEach(Sub(n) Me.ucBatchCall.AddNumber(n))
        End Using

    End Sub
    Private Sub OnCallBack(sender As Object, e As AirEventArgs)
        If (e.Value Is Nothing) Then
            Return
        End If


        ' A value that is not a string becomes Nothing and clears the shown number.
        Dim strNumber As String = TryCast(e.Value, String)

        Me.ucHistory.PhoneNumber = strNumber

    End Sub

    Private Sub OnStartBatchCall(sender As Object, e As EventArgs)
        ' The control is reset even when a batch is already running, although BatchCall then
        ' starts nothing new.
        Me.ucBatchCall.Reset()

        Me.HideHints()

        Me.ShowCalling()

        Me.BatchCall()
    End Sub
    Private Sub OnPauseBatchCall(sender As Object, e As EventArgs)
        ' The state is set before the event is reset, so a worker that passes the wait still reads
        ' Pause and loops back to block.
        Me.mState = DialState.Pause
        Me.mPauseBlock.Reset()
    End Sub
    Private Sub OnResumeBatchCall(sender As Object, e As EventArgs)

        Me.mState = DialState.Resume
        Me.mPauseBlock.Set()

    End Sub
    Private Sub OnEndBatchCall(sender As Object, e As EventArgs)

        ' Setting the event wakes a paused worker so it reads Stop and leaves its loop. A worker
        ' waiting on a call end stops only after that call ends.
        Me.mState = DialState.Stop
        Me.mPauseBlock.Set()

    End Sub

    '界面操作
    Private Sub OnCall(sender As Object, e As EventArgs)

        Call CallOut()
    End Sub
    Private Sub OnKeyEnter(sender As Object, e As EventArgs)
        Dim mNumber As String = Me.ucHistory.PhoneNumber

        If (String.IsNullOrEmpty(mNumber)) Then
            Return
        End If
        Call Me.CallOut(mNumber)
    End Sub
    ''' <summary>
    ''' An empty number in the history box does nothing; otherwise the single-number CallOut dials
    ''' it.
    ''' </summary>
    Private Sub CallOut()
        Dim mNumber As String = Me.ucHistory.PhoneNumber

        If (String.IsNullOrEmpty(mNumber)) Then
            Return
        End If
        Me.CallOut(mNumber)
    End Sub
    Private Sub ShowGoPremium(dev As AirDevice, strMsg As String)

        Dim frm As New Premium(Me.App, dev)

    End Sub

    Private Sub lnkRemoteControlPay_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs)

    End Sub
    Private Sub AutoLogin(handler As ParameterizedThreadStart, objParas As Object)

        Dim thdLogin As New Thread(handler)
        thdLogin.IsBackground = True
        thdLogin.Start(objParas)
    End Sub
    ''' <summary>
    ''' Reads the cached password stored under "Auto Login Password_" plus the account, checks both
    ''' values and authorizes. Only on AuthSuccess does it fetch the account info and pass
    ''' everything to AutoLoginExchanged on another background thread. Any exception ends it
    ''' silently.
    ''' </summary>
    Private Sub AutoLoginManageAccount(objObject As Object)
        Try
            Dim mailAccount As String = Me.App.AccountManager.FindLoginAccount()

            Dim objPass As Object = Me.App.Cache("Auto Login Password_" & mailAccount)
            If (objPass Is Nothing) Then
                Return
            End If
            Dim strPassword As String = TryCast(objPass, String)
            If (SimpleHelper.IsValidAccount(mailAccount) = False) Then
                Return
            End If

            If SimpleHelper.IsValidPwd(strPassword) = False Then
                Return
            End If

            Dim authResult As AuthResult = Me.App.AuthorizeAccount(mailAccount, strPassword)
            If (authResult.MyAirStatus <> AuthStatus.AuthSuccess) Then
                Return
            End If


            Dim accResult As AccountManageResult = Me.App.AccountManager.GetAccountInfo(mailAccount, strPassword, Nothing)


            Dim handler As ParameterizedThreadStart = AddressOf AutoLoginExchanged
            Dim objParas As New With {.Account = mailAccount, .Password = strPassword, .CountryCode = accResult.CountryCode, .CountryArea = accResult.CountryArea, .MyAirStatus = authResult.MyAirStatus, .SupportType = authResult.SupportType, .IsAutoLogin = True}
            Me.AutoLogin(handler, objParas)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Repeats the same cache lookup, checks and authorization for the current login account
    ''' without reading objObject; exceptions are swallowed.
    ''' </summary>
    Private Sub AutoLoginExchanged(objObject As Object)
        Try
            Dim mailAccount As String = Me.App.AccountManager.FindLoginAccount()


            Dim objPass As Object = Me.App.Cache("Auto Login Password_" & mailAccount)
            If (objPass Is Nothing) Then
                Return
            End If
            Dim strPassword As String = TryCast(objPass, String)
            If (SimpleHelper.IsValidAccount(mailAccount) = False) Then
                Return
            End If

            If SimpleHelper.IsValidPwd(strPassword) = False Then
                Return
            End If

            Dim authResult As AuthResult = Me.App.AuthorizeAccount(mailAccount, strPassword)
            If (authResult.MyAirStatus <> AuthStatus.AuthSuccess) Then
                Return
            End If


            Dim accResult As AccountManageResult = Me.App.AccountManager.GetAccountInfo(mailAccount, strPassword, Nothing)

        Catch ex As Exception
        End Try


    End Sub

    Private Sub ShowCallHistory()
        Dim frm As New frmCallMessageRecord(Me.App, Me.CurrentDevice)

        frm.Show()

    End Sub
    Private Sub OnDial(sender As Object, e As AirEventArgs(Of Keys))
        Me.ucHistory.AppendPhoneNumber(e.Data)
    End Sub

    Protected Overrides Sub SetInterface()
        Me.Text = Strings.PhoneCall
        Me.mDialPad.Text = Strings.Dial
        Me.ucBatchCall.Text = Strings.BatchCall
        Me.ucHistory.Text = Strings.CallHistory

    End Sub
    ''' <summary>
    ''' mHasClose is set first, so a worker woken by the batch end below leaves its loop even if its
    ''' state check would continue it.
    ''' </summary>
    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        Me.mHasClose = True
        RemoveHandler Me.App.ApplyCallBackEvent, AddressOf Me.OnDialState

        If Me.mIsBatchCalling = True Then

            Me.OnEndBatchCall(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub ShowPhoneNumber(strPhoneNumber As String)
        Me.ucHistory.PhoneNumber = strPhoneNumber

    End Sub

    Private Sub ShowCallTip(strTip As String)
        Me.ucCalling.Tip = strTip
    End Sub
    ''' <summary>The calling panel: the number dialled, the name it has in the phone's contacts, and the tip.</summary>
    Private Sub ShowCalling(strPhoneNumber As String)
        Dim con As Contact = Nothing
        Try
            ' Matches the first contact having any number exactly equal to the dialled string; no
            ' formatting is normalised.
            con = Me.mDev.Contacts.Values.FirstOrDefault(Function(c) c.Numbers.Any(Function(n) n.Number = strPhoneNumber))
        Catch ex As InvalidOperationException
            Logger.WriteLine(ex) ' the phone does not answer: the number is shown without a name
        End Try
        ' Called from the batch worker as well as the UI thread, so the panel update goes through
        ' SafeInvoke.
        Me.SafeInvoke(Sub()
                          ' Shown before the labels take their text: labels filled while the panel was hidden stay undrawn under Mono.
                          Me.ShowCalling()
                          Me.ucCalling.PhoneNumber = strPhoneNumber
                          Me.ucCalling.ContactName = If(con?.DisplayName, "")
                      End Sub)
    End Sub

    ''' <summary>
    ''' The phone tells how a dialled call goes: answered, then ended. The tip shows it; when the batch's
    ''' call ends, its row is marked (ended after an answer, else failed) and the batch dials its next number.
    ''' </summary>
    Private Sub OnDialState(sender As Object, e As AirEventArgs)
        ' Only dial-state events from this form's device are handled.
        If e.Device IsNot Me.mDev OrElse e.EventName <> AirEvent.DialState Then Return
        Dim lngID As Long = CLng(e.Parameters!pid)
        Dim strNumber As String = e.Parameters!number
        ' Any state other than "ended" is treated as answered.
        Dim blnEnded As Boolean = CStr(e.Value("state")) = "ended"
        ' The tip is updated for every call on this device, including single calls, before the
        ' batch id check.
        Me.ShowCallTip(If(blnEnded, "Call ended", "Answered"))
        ' Events without an id or for an earlier call do not touch the batch rows or release the
        ' worker.
        If lngID = 0 OrElse lngID <> Me.mCurrentManualCallID Then Return
        If Not blnEnded Then
            ' Example: id 7 for "A" arrives answered, so "A" is recorded; the later ended event
            ' for id 7 then finds it and marks the row EndCall.
            Me.mSuccessNumber(strNumber) = True
            Return
        End If
        ' An end with no answer on record marks the row by call id rather than by index, hence the
        ' -1.
        If Me.mSuccessNumber.ContainsKey(strNumber) Then Me.ucBatchCall.SetRowStatus(lngID, DialState.EndCall, Nothing) Else Me.ucBatchCall.SetRedIndex(-1, lngID)
        ' Releases the batch worker waiting after the send, so it moves to the next number.
        Me.mWaitBlock.Set()
    End Sub

    Private Sub ShowCalling()
        Me.ucCalling.Tip = "Calling..."
        ' The top row grows to show the name and the number; ShowDialPad sets it back and hides the panel.
        Me.tlpMain.RowStyles(0).Height = 125.0F
        Me.ucCalling.Visible = True


        ' The panel is added to the number area only once; later calls just show it again.
        If Me.pnlPhoneNumber.Controls.Contains(Me.ucCalling) = False Then
            Me.pnlPhoneNumber.Controls.Add(Me.ucCalling)
            Me.ucCalling.BringToFront()
        End If
    End Sub
    Private Sub BatchCall()

        If (mIsBatchCalling = False) Then

            ' A dictionary shared with the batch control, so answered numbers recorded here are
            ' visible there.
            mSuccessNumber = Me.ucBatchCall.SuccessNumber

            Dim lst As List(Of Tuple(Of Integer, String)) = ucBatchCall.Numbers
            ' An empty list ends the batch at once and puts the dial pad back without starting a
            ' thread.
            If (lst Is Nothing OrElse lst.Count <= 0) Then
                Me.ucBatchCall.Finish()
                Me.ShowDialPad()
                Return

            End If
            mPhoneQueue = New Queue(Of Tuple(Of Integer, String))(lst)
            mIsBatchCalling = True
            mState = DialState.Calling

            ' Both events start signalled so the first pass runs without blocking.
            mWaitBlock = New ManualResetEvent(True)
            mPauseBlock = New ManualResetEvent(True)

            Dim th As New Thread(Sub()

                                     While mHasClose = False
                                         ' State is read before the pause wait, so a pass that was
                                         ' paused loops back and reads the state set by resume or
                                         ' stop.
                                         Dim state As DialState = mState
                                         mPauseBlock.WaitOne()
                                         If (state = DialState.Pause) Then

                                             If mHasClose = True Then
                                                 Exit While
                                             End If

                                             Continue While
                                         ElseIf (state = DialState.Stop) Then
                                             Exit While
                                         End If


                                         ' Normal end of a batch: every queued number has been
                                         ' taken.
                                         If mPhoneQueue.Count <= 0 Then
                                             Exit While
                                         End If

                                         Dim tu As Tuple(Of Integer, String) = mPhoneQueue.Dequeue()
                                         Dim int32Index As Integer = tu.Item1
                                         Dim strPhoneNumber As String = tu.Item2

                                         ' A new id for each number lets OnDialState tell this
                                         ' call's events from stale ones.
                                         Dim lngCallID As Long = AirPhoneCallInfo.CreateID()
                                         Me.mCurrentManualCallID = lngCallID

                                         Me.ShowPhoneNumber(strPhoneNumber)
                                         Me.ShowCalling(strPhoneNumber)
                                         ' Example: queue (0,"A"),(1,"B"): row 0 is highlighted
                                         ' and "A" sent; on a send failure row 0 goes red and "B"
                                         ' is dialled at once, otherwise the worker waits for "A"
                                         ' to end.
                                         ucBatchCall.SetGreenIndex(int32Index, lngCallID)

                                         Dim result As ExecuteResult = Me.CallOut(lngCallID, strPhoneNumber)
                                         If result Is Nothing OrElse result.Code <> 0 Then
                                             'failure, callID 回调
                                             Me.ucBatchCall.SetRedIndex(int32Index, lngCallID)
                                             ' No call is up, so there is no end to wait for.
                                             mIsSkip = True
                                         End If

                                         '想跳过上一条电话，就不要停止以前的电话线程了
                                         If mIsSkip = False Then
                                             ' Reset again because the send thread has just set
                                             ' it; the wait now lasts until OnDialState reports
                                             ' the call ended.
                                             mWaitBlock.Reset()
                                             mWaitBlock.WaitOne() '等待号码拨通、超时、挂断。
                                         End If
                                         mIsSkip = False 'set default

                                     End While

                                     ' Runs whether the loop ended by stop, close or an empty
                                     ' queue.
                                     Me.ucBatchCall.SetGreenIndex(-1, Nothing)

                                     ' Cleared here so a later start can create a new worker.
                                     Me.mIsBatchCalling = False

                                     If (Me.mCanceled) Then
                                         Return
                                     End If

                                 End Sub)

            th.IsBackground = True
            th.Start()

        End If
    End Sub


    ''' <summary>
    ''' Opens the call history window, fills in the number and dials it at once through the
    ''' single-call path.
    ''' </summary>
    Public Sub AddExternalPhoneNumber(strPhoneNumber As String)
        Me.ShowCallHistory()

        Me.ShowPhoneNumber(strPhoneNumber)
        Me.CallOut(strPhoneNumber)
    End Sub

    Private Function CallOut(lngID As Long, strNumber As String) As ExecuteResult

        ' The send runs on its own background thread, so the wait below is what holds the batch
        ' worker. The send thread signals mWaitBlock once it has stored mCallResult.
        mWaitBlock.Reset()
        mCallThread = New Thread(AddressOf ThreadCall)
        mCallThread.IsBackground = True
        mCallThread.Start(New With {.No = strNumber, .ID = lngID})

        ' Blocks the batch worker, not the UI, until ThreadCall has stored its result.
        Dim waited As Integer = mWaitBlock.WaitOne(Timeout.Infinite)

        Return Me.mCallResult
    End Function
    Private Sub ThreadCall(ByVal obj As Object)
        Dim lngID As Long = DirectCast(obj.ID, Long)
        Dim strPhoneNumber As String = DirectCast(obj.No, String)

        ' A send that throws yields Code -1 with the exception message; otherwise a default
        ' ExecuteResult, which the batch worker checks for Code 0.
        Dim cmd As New CommandCall(strPhoneNumber, lngID)
        Try
            Me.mDev.CurrentConnection.SendCommand(cmd)
            Me.mCallResult = New ExecuteResult()
        Catch ex As Exception
            Me.mCallResult = New ExecuteResult With {.Code = -1, .Message = ex.Message}
        End Try
        ' Set after mCallResult is stored, so CallOut never returns the previous call's result.
        Me.mWaitBlock.Set()

        Return

    End Sub

    Private Sub CallOut(strPhoneNumber As String)
        Me.ShowCalling(strPhoneNumber)
        ' In simple mode the number goes through CallOutByNonAgent; otherwise the command is sent
        ' on the calling thread with no call id.
        If (Me.mPhoneSimple = True) Then

            Me.CallOutByNonAgent(strPhoneNumber)
        Else

            Dim cmd As New CommandCall(strPhoneNumber, Nothing)
            Try
                Me.mDev.CurrentConnection.SendCommand(cmd)
            Catch ex As InvalidOperationException ' the phone does not answer (a WebException is one)
                Me.ShowCallFailed(0, strPhoneNumber, ex.Message)
            End Try

            '非批量拨打

        End If

        ' The number is recorded whether or not the send succeeded.
        Me.AddNumberToRecord(strPhoneNumber)

    End Sub

    Private Sub AddStat(callType As AirPhoneCallInfo.PhoneCallType)

    End Sub

    Private Sub ShowCallFailed(lngID As Long, strPhoneNumber As String, strMsg As String)
        Me.ShowCallTip("Call failed" + vbCrLf + strPhoneNumber + vbCrLf + strMsg)

    End Sub
    Private Sub ShowHangupFailed()

    End Sub
    Private Sub Hangup()

    End Sub

    Public Sub StartCheckPermission()

    End Sub
    Private Sub ShowConnecting()

    End Sub
    Public Sub ThreadCheckPermission()

    End Sub
    Private Sub ShowDialPad()

        Me.ucCalling.Visible = False
        ' Restores the top row to its dial-pad height after ShowCalling grew it.
        Me.tlpMain.RowStyles(0).Height = 78.0F
    End Sub


    Private Sub HideHints()

    End Sub

    Private Sub ShowConnectFailure()

    End Sub
    Private Sub ReconnectDevice(sender As Object, e As EventArgs)

        ' The permission check runs on a background thread so a retry does not block the UI.
        Dim th As New Thread(Sub()
                                 Me.StartCheckPermission()

                             End Sub)
        th.IsBackground = True

        th.Start()


    End Sub
    Private Sub mAirImeConnectFailure_Retry(sender As Object, e As EventArgs)
        Me.ReconnectDevice(Me, EventArgs.Empty)
    End Sub

    Private Sub ShowRemotePermissionDenied(curModule As ModuleType)


        ' The permission form is created once on first use and reused; only its type is set on
        ' each call.
        If (Me.mCameraRemotePermissionDenied Is Nothing) Then
            Me.mCameraRemotePermissionDenied = New frmPhoneDataAuth(Me.App, Me.mDev)

            Me.mCameraRemotePermissionDenied.Moudle = ModuleType.Call

        End If

        With Me.mCameraRemotePermissionDenied
            .Type = frmPhoneDataAuth.AuthType.Permission
        End With

    End Sub


    Private Sub ShowVersionTooLow()

        ' The same one-time creation as the permission form, with the type set to UpgradeRequired
        ' on each call.
        If (Me.mVersionTooLow Is Nothing) Then
            Me.mVersionTooLow = New frmPhoneDataAuth(Me.App, Me.mDev)
            Me.mVersionTooLow.Moudle = ModuleType.Call

        End If

        With Me.mVersionTooLow
            .Type = frmPhoneDataAuth.AuthType.UpgradeRequired
        End With
    End Sub
    Private Sub SendStats(strCallID As String)


        ' The report is sent on a background thread so the caller is not held by the web request.
        Dim th As New Thread(AddressOf ThreadSendStats)
        th.IsBackground = True
        th.Start(strCallID)

    End Sub
    Private Sub ThreadSendStats(strCallID As String)

        Dim accountResult As AccountManageResult = Me.App.LoginedAccount
        If accountResult Is Nothing Then
            Return
        End If

        ' No report is sent without a logged-in account or when the account type is 5.
        If (accountResult.ActType = 5) Then
            Return
        End If


        ' Item throws if no stats entry exists for this call id.
        Dim info As AirPhoneCallInfo = Me.mStats.Item(strCallID)

        Dim states As List(Of AirPhoneCallInfo) = New List(Of AirPhoneCallInfo)
        states.Add(info)


        ' The web call takes a list, so the single entry is wrapped in one.
        Me.App.Web.ReportAirPhoneCall(accountResult.ID, states)
    End Sub
End Class
