' Shows desktop pop-ups for a phone's incoming and missed calls and keeps shared registries of
' open pop-ups, which UpdatePosition stacks in the screen corner. Call events enter through
' ShowForm, go to ShowRingingThread, which starts a task that calls ShowRinging off the UI thread.
' ShowRinging builds a frmCommonMsg and registers it through BeginInvoke on the UI thread. The
' form's FormClosed handler removes it from its registry and restacks the rest. The shared
' dictionaries and key list are changed only under mLock, and mAirSocket must be set before
' ShowNotify or ShowRinging runs.
Imports AirDroid_CefSharp.WinForms
Imports quameVik
Imports quameVik.Android
Imports quameVik.Components
Imports System.Reflection
Imports System.Runtime.InteropServices

Partial Public Class frmMsgBase
    Inherits tbBaseGuiForm

    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Long) As Boolean
    Public Declare Function SetWindowLong Lib "user32" Alias "SetWindowLongA" (ByVal hwnd As Long, ByVal nIndex As Long, ByVal wNewLong As Long) As Long
    Public Declare Function GetWindowLong Lib "user32" Alias "GetWindowLongA" (ByVal hwnd As Long, ByVal nIndex As Long) As Long

#Region "字段"
    Public mAnimationTargetLocation As Point

    Public mIsRunAnimation As Boolean

    ''' <summary>
    ''' ShowNotify resets this to False when the full-screen branch is not taken.
    ''' </summary>
    Public Shared IsShowWindow As Boolean = False

    ''' <summary>
    ''' Guards every registry below. SyncLock is re-entrant on one thread, so AddNotifyForm and
    ''' AddCallMissForm can call RemoveNotifyForm while holding it.
    ''' </summary>
    Private Shared mLock As New Object
    ''' <summary>
    ''' Holds keys in insertion order for stacking, and mDictForm holds their forms. Both are
    ''' changed together, because UpdatePosition looks up every listed key in mDictForm.
    ''' </summary>
    Protected Shared mListFormKey As New List(Of String)
    Public Shared mDictForm As New Dictionary(Of String, frmMsgBase)
    Public Shared mDictReplyInReplyStatus As New Dictionary(Of String, frmMsgBase)
    ''' <summary>
    ''' Holds at most one ringing pop-up per device key. Ringing pop-ups are stacked lowest, before
    ''' missed-call pop-ups.
    ''' </summary>
    Public Shared mDicCallRingingFrm As New Dictionary(Of String, frmMsgBase)
    Public Shared mDicCallMissFrm As New Dictionary(Of String, frmMsgBase)
    Public Shared mDicCallAnswerFrm As New Dictionary(Of String, frmMsgBase)
    Public Shared mDicFriendResponseFrm As New Dictionary(Of String, frmMsgBase)


    Public mBtnFont As Font

    Public mBtnForeClore As Color

    Public AssociateName As String

    Protected mCanAutoClose As Boolean

    Protected blnFormClosing As Boolean

    Protected mInit As Boolean

    ''' <summary>
    ''' The link to the phones; the program sets it once it has signed in.
    ''' </summary>
    Public Shared mAirSocket As AirSocket

#End Region

    ''' <summary>
    ''' A new pop-up starts with no animation running and the query-form background colour.
    ''' </summary>
    Sub New()

        mIsRunAnimation = False

        Me.BackColor = DEF_CONST.CLR_QUERY_FORMBACK
    End Sub

    Private Shared Function GetString(strKey As String) As String
        Return I18N.GetString(strKey)
    End Function

    Protected Function IsOnlyDevice()
        Return Nothing
    End Function

    Protected Sub FocusForm()
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
    End Sub

    Protected Overrides Sub OnClosed(e As EventArgs)
    End Sub

    Protected Overrides Sub OnVisibleChanged(e As EventArgs)
    End Sub

    Protected Overrides Sub OnResize(e As EventArgs)
    End Sub

    Public Shared Sub UpdatePosition(Optional ByVal blnActive As Boolean = False)
        ' The pop-ups stand one above the other from the bottom right of the working area.
        Dim intBottom As Integer = My.Vars.WorkingArea.Bottom
        SyncLock (mLock)
            ' Order sets height. Ringing pop-ups come first, then missed ones, then general ones
            ' by key order, and each is placed above the last. Example: with a working-area bottom
            ' of 1040 and heights 120 then 100, the tops are 920 and 820.
            For Each frm In mDicCallRingingFrm.Values.Concat(mDicCallMissFrm.Values).Concat(mListFormKey.Select(Function(k) mDictForm(k)))
                intBottom -= frm.Height
                frm.Location = New Point(My.Vars.WorkingArea.Right - frm.Width, intBottom)
            Next
        End SyncLock
    End Sub

    Public Shared Sub AddNotifyForm(strKey As String, frm As frmMsgBase)
        SyncLock (mLock)
            ' Closes and unregisters any earlier form under the same key, so the list never holds
            ' a key twice.
            RemoveNotifyForm(strKey)
            mDictForm(strKey) = frm
            mListFormKey.Add(strKey)
        End SyncLock
    End Sub

    Public Shared Sub RemoveNotifyForm(strKey As String)
        SyncLock (mLock)
            Dim frm As frmMsgBase = Nothing
            If mDictForm.TryGetValue(strKey, frm) Then
                mDictForm.Remove(strKey)
                mListFormKey.Remove(strKey)
                ' The form is closed after both registries drop it, so its own close handlers see
                ' it already removed.
                frm.Close()
            End If
        End SyncLock
    End Sub

    Public Shared Sub ClearFrom()
    End Sub

    Public Shared Sub ShowNotify(strContent As String, dev As AirDevice, soc As AirSocket)
        ShowNotify("", "AirDroid", strContent, dev, soc)
    End Sub

    Public Shared Sub ShowNotify(strSKU As String, strTitle As String, strContent As String, dev As AirDevice, soc As AirSocket)
        '读取配置；查看是否要显示：

        If Not mAirSocket.AssistantWindowController.GetConfigXml?.ENABLE_COMCOMPANY = "Enable" Then
            Return
        End If
        mAirSocket.DebugLog(AirModelKey.AppNotify, AirLogLevel.Info,
                                       $"ShowNotify.strSKU:{strSKU}.strTitle:{strTitle}.拟显示窗体:电话卡信息，短信、广告消息")

        Dim strFullPageAdvise As String = GetString("AdsRecommend")

        ' When frmMain.intStatus is 3, the advert text goes to the full-screen label on that
        ' label's UI thread and nothing more is shown.
        If frmMain.intStatus = 3 Then
            frmMain.lblFullScreen.BeginInvoke(New MethodInvoker(Sub() frmMain.lblFullScreen.Text = strFullPageAdvise))
            Return
        Else
            IsShowWindow = False
        End If

    End Sub

    Public Shared Function ShowControlNotify(strName As String, strTitle As String, strContent As String) As frmMsgBase
        Return Nothing
    End Function

    Public Shared Sub CloseControlNotify(strName As String)
    End Sub

    Public Shared Sub ShowForm(sck As AirSocket, e As AirEventArgs)

#Region "来电消息"
        ' The "!" operator reads Parameters("pid"), and the call-state events pass it on
        ' unchanged.
        Dim strPID = e.Parameters!pid
        If e.EventName = AirEvent.CallState Then
            ShowRingingThread(e, sck, strPID, AirCallState.Ringing)
            Return
        End If
        If e.EventName = AirEvent.MissedCall Then
            ShowRingingThread(e, sck, strPID, AirCallState.Missed)
            Return
        End If

#End Region
    End Sub

    ''' <summary>
    ''' Entry point for the task. It unpacks the four values in the order ShowRingingThread packed
    ''' them.
    ''' </summary>
    Private Shared Sub ShowRingingThread(obj As Object)
        Dim e = CType(obj, Object())
        Dim ar As AirEventArgs = e(0)
        Dim sck As AirSocket = e(1)
        Dim strPID As String = e(2)
        Dim callState As AirCallState = e(3)

        ShowRinging(ar, sck, strPID, callState)
    End Sub
    Private Shared Sub ShowRingingThread(e As AirEventArgs, sck As AirSocket, strPID As String, callState As AirCallState)

        ' The task runs on the thread pool, so ShowRinging must marshal all form work back to the
        ' UI thread.
        Dim tsk As New Task(AddressOf ShowRingingThread, New Object() {e, sck, strPID, callState})
        tsk.Start()

    End Sub
    Private Shared Sub ShowRinging(e As AirEventArgs, sck As AirSocket, strPID As String, callState As AirCallState)
        Dim strPhoneNo
        Dim strUser
        Dim imgUser

        Dim dev = mAirSocket.DeviceController.GetDevBySck(sck)
        ' Gives Nothing when the device has no SMS group with that groupid, and every use below
        ' then falls back to the raw event data.
        Dim objGroup = SelecteGroup(dev, e.Parameters!groupid)
        strUser = objGroup?.user_name
        imgUser = objGroup?.user_avatar
        ' Uses the group's mobile number if a group was found, otherwise the number in the event.
        strPhoneNo = If(objGroup?.mobile_number, e.Parameters!number)
        ' A phone event supplies its own contact. Any other event gets a contact holding only the
        ' number, so the contact card can still open.
        Dim contact = If(TryCast(e, AirPhoneEventArgs)?.CallInfo.PhoneContact, New PhoneContact With {.PhoneItems = New List(Of ContactItem) From {New PhoneItem With {.Value = strPhoneNo}}})

        ' Needs at least one open form, whose thread then creates and owns the pop-up.
        Application.OpenForms(0).BeginInvoke(New MethodInvoker(
            Sub()
                ' The title falls back to the phone number when the group has no user name.
                Dim frm As New frmCommonMsg With {.Device = dev, .Title = If(String.IsNullOrEmpty(strUser), strPhoneNo, strUser),
                                                  .IconImage = imgUser, .ContentMaxRowCount = 1}
                frm.Content = GetString(If(callState = AirCallState.Ringing, "IncomingCall", "MissedCall")) & " " & strPhoneNo
                frm.Time = Date.Now
                ' Reply opens the reply box; sending puts the text into the caller's conversation on the phone
                ' (a new one for a number that has none). While a reply is written, the SMS close time counts.
                frm.Action = New List(Of CommonMsgButton) From {New CommonMsgButton("Reply", GetString("Reply"))}
                AddHandler frm.ClickAction, Sub()
                                                ' The first click on Reply only switches the view. A
                                                ' click in Reply view sends the text.
                                                If frm.ViewStyle = frmCommonMsg.MsgViewStyle.Receive Then
                                                    frm.ViewStyle = frmCommonMsg.MsgViewStyle.Reply
                                                    frm.CloseTime = GetCloseTime(My.Settings.SMSCloseTime)
                                                    frm.Activate()
                                                    frm.txtSendContent.Focus()
                                                Else
                                                    Try
                                                        ' Sends to the group id when the caller matched a
                                                        ' group, otherwise to the bare number.
                                                        If objGroup Is Nothing Then dev.SendSMS(CStr(strPhoneNo), frm.SendContent) Else dev.SendSMS(objGroup.GroupId, frm.SendContent)
                                                    Catch ex As InvalidOperationException ' the phone out of reach (a WebException is one) or taken off the account: the reply stays
                                                        Return
                                                    End Try
                                                    frm.Close()
                                                End If
                                            End Sub
                AddHandler frm.ClickReply, Sub() frm.Close()
                ' A click on the pop-up opens the caller's contact card.
                AddHandler frm.ClickForm, Sub() Call New frmCallInfo(contact, dev, sck).Show()
                AddHandler frm.ClickClose, Sub() frm.Close()
                AddHandler frm.AutoClose, Sub() frm.Close()
                ' Drops the pop-up from the registry that matches its call state, then restacks
                ' the rest.
                AddHandler frm.FormClosed, Sub()
                                               If callState = AirCallState.Ringing Then RemoveCallRingingForm(dev) Else RemoveCallMissForm(dev)
                                               UpdatePosition()
                                           End Sub
                Dim frmOld As frmMsgBase = Nothing
                ' The old pop-up for this device is closed before the new one is added. Its
                ' FormClosed handler removes the device key, and that would remove the new entry
                ' if it ran after the add.
                If If(callState = AirCallState.Ringing, mDicCallRingingFrm, mDicCallMissFrm).TryGetValue(dev.Key, frmOld) Then frmOld.Close()
                If callState = AirCallState.Ringing Then AddCallRingingForm(dev, frm) Else AddCallMissForm(dev, frm)
                ' Uses the general notify close time. The SMS close time applies only after
                ' switching to Reply.
                frm.CloseTime = GetCloseTime(My.Settings.NotifyCloseTime)
                ' The pop-up is placed before Show, so it appears straight in its stacked slot.
                UpdatePosition()
                frm.Show()
            End Sub))
    End Sub


    ''' <summary>
    ''' The close time (ms) of a choice in the settings: 5 s, 10 s, 30 s or never (0).
    ''' </summary>
    Public Shared Function GetCloseTime(intChoice As Integer) As Integer
        ' Example: choice 1 gives 10000 ms. A choice outside 0 to 3 throws
        ' IndexOutOfRangeException.
        Return {5000, 10000, 30000, 0}(intChoice)
    End Function

    ''' <summary>
    ''' Has no declared return type, so it returns Object, and callers read user_name and the other
    ''' fields late-bound. It gives the first group whose uuid equals the id, or Nothing.
    ''' </summary>
    Private Shared Function SelecteGroup(dev As AirDevice, strGroupID As String)

        Return mAirSocket(dev).SmsController.lstGroup _
            .FirstOrDefault(Function(p) p.uuid = strGroupID)
    End Function


    Public Shared Sub AddCallRingingForm(dev As AirDevice, frm As frmMsgBase)

        SyncLock (mLock)
            ' Overwrites any earlier entry for the device without closing it. ShowRinging closes
            ' the old form first.
            mDicCallRingingFrm(dev.Key) = frm
        End SyncLock
    End Sub
    Public Shared Sub RemoveCallRingingForm(dev As AirDevice)
        SyncLock (mLock)
            mDicCallRingingFrm.Remove(dev.Key)

        End SyncLock
    End Sub

    Public Shared Sub AddCallMissForm(dev As AirDevice, frm As frmMsgBase)

        SyncLock (mLock)
            mDicCallMissFrm.Remove(dev.Key)
            mDicCallMissFrm(dev.Key) = frm
            ' Also closes any general notification registered under the device key, so the
            ' missed-call pop-up takes its place.
            RemoveNotifyForm(dev.Key)

        End SyncLock

        Return

    End Sub
    Public Shared Sub RemoveCallMissForm(dev As AirDevice)
        SyncLock (mLock)
            mDicCallMissFrm.Remove(dev.Key)
        End SyncLock
    End Sub

#Region "动画"
    Public Shared Sub AnimationRemove(frm As frmMsgBase)
    End Sub

    Public Shared Sub AnimationAdd(frm As frmMsgBase)
    End Sub

    Private Shared blnRunAnimation As Boolean = False
    Private Shared mQueAnimation As New Queue(Of Object())
    Private Shared Sub RunAnimation()
    End Sub
    Private Shared Sub RunAnimationRemove(frm As frmMsgBase)
    End Sub
    Public Shared Sub RunAnimationAdd(frm As frmMsgBase)
    End Sub


    Private Sub OnFullScreenChange(sender As Object, e As AirEventArgs)
    End Sub

    Private Sub RefreshTopMost(blnIsIntoFullScreen As String)
    End Sub

#End Region



End Class
