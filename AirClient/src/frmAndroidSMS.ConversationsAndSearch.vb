Option Explicit On
Imports Helper
Imports quameVik.Android
Imports System.Web
Imports quameVik.CoreFoundation
Imports System.Collections.Generic
Imports quameVik.Components

Partial Public Class frmAndroidSMS
    Inherits frmAirBase

#Region "Delete SMSGroup"


    ''' <summary>
    ''' Leaves the delete state: the list goes back to single selection and the batch-delete button
    ''' shows again in place of the three delete buttons.
    ''' </summary>
    Private Sub btnCancelDelete_Click(sender As Object, e As EventArgs) Handles btnCancelDelete.Click
        SwitchDeleteState(False)
    End Sub

    Private Sub btnBatchDelete_Click(sender As Object, e As EventArgs) Handles btnBatchDelete.Click
        ' Enters the delete state; SwitchDeleteState also refreshes the remove button and the
        ' selection count, so no extra refresh is needed here.
        SwitchDeleteState(True)
    End Sub

    Private Sub SetListSelectDeleteSMS(ByVal strJson As String)

    End Sub

    ''' <summary>
    ''' In the delete state several messages can be chosen, and the delete buttons show.
    ''' </summary>
    Private Sub SwitchDeleteState(ByVal blnDelete As Boolean)
        ' MultiExtended lets several messages be chosen with Shift and Ctrl; One allows a single
        ' message, as when just reading.
        lstSMSMessage.SelectionMode = If(blnDelete, SelectionMode.MultiExtended, SelectionMode.One)
        btnRemove.Visible = blnDelete
        btnAllDelete.Visible = blnDelete
        btnCancelDelete.Visible = blnDelete
        ' Batch delete is shown exactly when the other three are hidden, so the page always offers
        ' either entering or leaving the delete state, never both.
        btnBatchDelete.Visible = Not blnDelete
        ' Runs after the visibility changes because RefreshBtnRemove reads btnCancelDelete.Visible
        ' to decide whether the label shows the selected count; called earlier, it would show the
        ' text of the state being left.
        RefreshBtnRemove()
    End Sub

    Private Sub DeleteSMSMessage()
        ' Collects the Id of each chosen message and hands the list to the open conversation's
        ' control; the outcome comes back through DeleteSMSMessageSucceedEvent or
        ' DeleteSMSMessageFailureEvent, which SetSMSMessageControl wires to this page.
        mSmcSMSMessageControl.DeleteSMSMessage(lstSMSMessage.SelectedItems.Cast(Of SMSMessage).Select(Function(sms) sms.Id).ToList())
    End Sub

#End Region

#Region "Grid View "

    ''' <summary>
    ''' dgv is ByRef, so assigning a new grid to it here replaces the caller's variable, not just
    ''' this local copy.
    ''' </summary>
    Private Sub InitGridView(ByRef dgv As tbDataGridViewEx)

    End Sub

    Private Sub dgv_KeyDown(
            ByVal sender As Object, ByVal e As KeyEventArgs)
    End Sub

    Private Sub dgv_MouseEnter(
            ByVal sender As Object, ByVal e As EventArgs)
    End Sub

    Private Function GetDeviceGridView(ByVal dev As AirDevice) As tbDataGridViewEx

        Return Nothing
    End Function

    Private Sub dgvData_Scroll(
            ByVal sender As Object, ByVal e As ScrollEventArgs)

    End Sub

    Public Sub mDgvGroup_SelectionChanged(
            ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub rowSMS_DeleteEvent(
            ByVal sender As Object, ByVal e As EventArgs
        )

    End Sub




    Private Sub rowSMS_OperationHandler(
           ByVal sender As Object, ByVal e As EventArgs
            )

    End Sub

    Private Sub ShowRowSelected(ByVal dgv As tbDataGridViewEx)

    End Sub

    Private Sub ShowRowSelected(ByVal dgv As tbDataGridViewEx,
                               ByVal blnIsAuto As Boolean)

    End Sub

    Private Sub ShowSelectedRow(ByVal dgv As tbDataGridViewEx)

    End Sub

#End Region

#Region "SMS Control"

#Region "Row"

    Private Sub InsertRow(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inIndex As Integer,
                          ByVal blnSelected As Boolean)

    End Sub


    Private Sub RemoveRow(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inIndex As Integer)
    End Sub

    Private Sub RemoveRow(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inIndex As Integer,
                          ByVal blnIsAuto As Boolean)

    End Sub

    Private Sub SelectedRow(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inIndex As Integer)

    End Sub

    Private Sub DeleteingSMSGroupRow(ByVal dev As AirDevice,
                                    ByVal smsGroup As AirSMSGroup,
                                    ByVal inIndex As Integer)

    End Sub

    Private Sub DeleteFailureSMSGroupRow(ByVal dev As AirDevice,
                                         ByVal smsGroup As AirSMSGroup,
                                         ByVal inIndex As Integer)

    End Sub

    Private Sub RefreshRow(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inIndex As Integer)

    End Sub

    Private Sub MoveRowEvent(ByVal dev As AirDevice,
                          ByVal smsGroup As AirSMSGroup,
                          ByVal inOldIndex As Integer,
                          ByVal inNewIndex As Integer)

    End Sub

    Private Function GetSMSGroupFromRow(ByVal dgv As tbDataGridView,
                                        ByVal inIndex As Integer
                                        ) As AirSMSGroup

        Return Nothing
    End Function

    Private Function GetSMSGroupFromRow(ByVal rowSMSGroup As AirDataGridViewRow
                                        ) As AirSMSGroup

        Return Nothing

    End Function

    Private Function GetInsertIndex() As Integer

        Return 0
    End Function

#End Region

#Region "Select Device"

    Private Sub mDeviceSelectButton_OnDeviceSelectionChange(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub OnDeviceSelectionChange(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)
    End Sub

    Private Sub SelectedOneDevice(ByVal dev As AirDevice)

    End Sub


    Private Sub OnDeviceChanged(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)

    End Sub

    Private Sub mDeviceControl_OnSelectDevice(ByVal sender As Object, e As EventArgs)


    End Sub

#End Region

#Region "UnRead"


    ''' <summary>
    ''' A message pushed from the chosen phone: its conversation moves up in the list, or comes in.
    ''' </summary>
    Private Sub OnCallBack(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)
        ' Only NewSMS events from the phone now shown are taken. The socket may raise them off the
        ' page's thread, so OnPage moves the refresh onto it. The groupid parameter is passed on,
        ' but RefreshNewSMSMessageRow just re-runs SearchSMS, so the conversation list is rebuilt
        ' under the current search text.
        If e.EventType = EventType.NewSMS AndAlso e.Device.SerialNumber = Me.CurrentDevice?.SerialNumber Then OnPage(Sub() RefreshNewSMSMessageRow(e.Device, e.Parameters!groupid))
    End Sub

    Private Sub OnUnreadChanged(ByVal sender As Object,
                                ByVal e As quameVik.Android.AirUnreadMsgArgs)
    End Sub

#End Region

#Region "Init"

    Private Sub InitUnreadCount()

    End Sub

    ''' <summary>
    ''' Overrides the frmAirBase member, so the base form calls this when the selection changes.
    ''' </summary>
    Public Overrides Sub OnSelectedChanged()
    End Sub


    Public Sub ClearDeviceUnreadCount()
    End Sub

#End Region

    Private Sub InitMessageControl()

    End Sub


    Private Sub mMessageControl_ShowMessageEvent(ByVal dev As AirDevice, ByVal strMessage As String, ByVal blnLoading As Boolean)
    End Sub


    Private Sub mMessageControl_HideMessageEvent(ByVal dev As AirDevice)
    End Sub


    Private Sub ShowGetGroupLoading(ByVal dev As AirDevice)

    End Sub


    Private Sub HideGetGroupLoading(ByVal dev As AirDevice)

    End Sub


    Private Sub ShowGetGroupToEnd(ByVal dev As AirDevice)
    End Sub


    Private Sub ShowGetGroupFailure(ByVal dev As AirDevice)

    End Sub


    Private Sub ShowDeleteGroupFailure(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        ' The same label shows the selected count in the delete state, so the next
        ' RefreshBtnRemove call overwrites this text. Message deletes that fail also end here,
        ' through ShowDeleteSMSMessageFailure.
        Label1.Text = "Not deleted"
    End Sub


    Private Sub ShowDeleteGroupSucceed(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inCount As Integer)
    End Sub


    Private Function CheckIsMoreDevice() As Boolean
        Return True
    End Function


    Private Sub SwitchView(ByVal view As ViewStyle)
    End Sub


    Private Sub SwitchView(ByVal view As ViewStyle, ByVal blnRefresh As Boolean)
    End Sub

    Private Sub ShowTitle()

    End Sub

    Private Sub HideTitle()
    End Sub

    Private Sub ShowPushTitle()
    End Sub

    Private Sub HidePushTitle()
    End Sub

    Private Sub ShowDataGridView(ByVal dev As AirDevice)

    End Sub


    Private Sub SelectedDevice(ByVal dev As AirDevice)
        ' The CallBack handler is added only when the phone's socket owner differs from the one
        ' held, so choosing phones on the same socket again does not subscribe twice and
        ' OnCallBack runs once per event.
        If mSocket IsNot dev.AirSocket.Owner Then
            mSocket = dev.AirSocket.Owner
            AddHandler mSocket.CallBack, AddressOf OnCallBack
        End If
        ' A fresh group control is built for this phone; SetSMSGroupControl disposes the previous
        ' one, so the panel lists only this phone's conversations.
        mSgcSMSGroupControl = SetSMSGroupControl(dev)
        ' Drops the open conversation: its handlers are removed and the message list emptied, so
        ' messages still arriving for the previous phone's conversation no longer reach the page.
        SetSMSMessageControl(Nothing)
        ' Fills the new control with the phone's conversations; it must follow the assignment
        ' above, since other methods reach the control through mSgcSMSGroupControl.
        mSgcSMSGroupControl.LoadSMSGroups()
    End Sub

#End Region

#Region "search"

    Private Sub txtSearchSMS_TextChanged(sender As Object, e As System.EventArgs) Handles txtSearchSMS.TextChangedByTimer
        ' Each TextChangedByTimer event runs a full search with the box's current text.
        SearchSMS()
    End Sub

    Private Sub txtSearchSMS_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)

    End Sub

    Private Sub SearchSMS()
        ' With no phone chosen there is nothing to search, and the list is left as it is.
        If Me.CurrentDevice Is Nothing Then Return
        ' Trimming makes text of spaces only count as empty, so it lists every conversation
        ' instead of searching for blanks.
        SearchSMS(Me.CurrentDevice, txtSearchSMS.Text.Trim())
    End Sub


    ''' <summary>
    ''' Lists the conversations whose contact or messages hold the text; all of them when there is none.
    ''' </summary>
    Private Sub SearchSMS(ByVal dev As AirDevice, ByVal strSearchText As String)
        If strSearchText.Length = 0 Then
            ' Reloads every conversation and keeps the open one chosen by its GroupId; with none
            ' open, the null from ?. turns into -1. Example: conversation 12 open gives
            ' LoadSMSGroups(12), none open gives LoadSMSGroups(-1).
            mSgcSMSGroupControl.LoadSMSGroups(If(mSmcSMSMessageControl?.Group.GroupId, -1))
        Else
            Try
                ' The phone is asked on the page's thread and its answer is shown at once; when
                ' the call throws, the catch below leaves the current list as it is.
                EndThreadSearchSMS(dev.SearchSMS(strSearchText))
            Catch ex As InvalidOperationException ' the phone does not answer (a WebException is one): the list stays
                Logger.WriteLine(ex)
            End Try
        End If
    End Sub


    Private Sub ThreadSearchSMS(ByVal obj As Object)

    End Sub


    Private Sub EndThreadSearchSMS(ByVal searchResult As AirSMSSearchGroupResult)
        ' No grid is given; AddSearchResult shows the result in the group control and does not
        ' read its dgv parameter.
        AddSearchResult(Nothing, searchResult)
    End Sub


    Private Sub btnSearchFailureReply_Click(sender As Object, e As System.EventArgs)


    End Sub


    ''' <summary>
    ''' The conversations found by their contact, then those found by their messages.
    ''' </summary>
    Private Sub AddSearchResult(ByVal dgv As tbDataGridViewEx, ByVal searchResult As AirSMSSearchGroupResult)
        ' Contact matches come first, then message matches whose GroupId is not already among
        ' them, so no conversation shows twice. Example: contact matches 3 and 5, message matches
        ' 5 and 8, giving 3, 5, 8, with 5 in its contact position. The open conversation stays
        ' chosen, or -1 when none is open.
        mSgcSMSGroupControl.ShowGroups(searchResult.GroupSearchResult.Concat(searchResult.SMSSearchResult.Where(Function(g) Not searchResult.GroupSearchResult.Exists(Function(f) f.GroupId = g.GroupId))),
                                       If(mSmcSMSMessageControl?.Group.GroupId, -1))
    End Sub


    Private Sub AddSearchGroupRow(ByVal dgv As tbDataGridViewEx, ByVal strGroupName As String)

    End Sub


    Private Sub AddSearchRow(ByVal dev As AirDevice,
                    ByVal dgv As tbDataGridViewEx,
                    ByVal smsGroup As AirSMSGroup)

    End Sub


    Private Function GetSearchRow(ByVal dev As AirDevice,
                                  ByVal smsGroup As AirSMSGroup) As AirDataGridViewRow
        Return Nothing
    End Function


    Private Sub RefreshSearchRow(ByVal dev As AirDevice,
                                       ByVal smsGroup As AirSMSGroup)

    End Sub

    Private Sub RemoveSearchRow(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    End Sub

    ''' <summary>
    ''' dgv is ByRef, as in InitGridView: assigning to it here replaces the caller's variable.
    ''' </summary>
    Private Sub InitSearchGridView(ByRef dgv As tbDataGridViewEx)

    End Sub

    Private Function GetDeviceSearchGridView(ByVal dev As AirDevice) As tbDataGridViewEx
        Return Nothing
    End Function


    Private Sub SelectedSearchSMSList(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)

    End Sub

    Private Sub SelectedSearchSMSList(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lnSId As Long)
    End Sub

    Private Sub GetSearchSMS(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lnSId As Long)
    End Sub

    Private Sub ThreadGetSearchSMS(ByVal obj As Object)

    End Sub

    Private Sub ThreadEndGetSearchSMS(ByVal blnSucceed As Boolean, ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lnSId As Long)
    End Sub

    Private Sub ShowSearchSMSList(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lnSId As Long)

    End Sub


    Private Sub ShowSearchSMSList(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lnSId As Long, ByVal lnWebToSId As Long)

    End Sub


    ''' <summary>
    ''' strSId is declared as Long, not String, so callers pass the numeric message id unchanged.
    ''' </summary>
    Private Function GetSearchSMSJson(ByVal lstMessage As List(Of SMSMessage),
                                      ByVal smsGroup As AirSMSGroup,
                                      ByVal strSId As Long) As Object

        Return Nothing
    End Function

    Public Sub DeleteSMSMessage(ByVal dev As AirDevice,
                                     ByVal smsGroup As AirSMSGroup,
                               ByVal lnSId As Long,
                               ByVal listSMSMessage As List(Of String))

    End Sub


    Private Sub ThreadDeleteSMSMessage(ByVal objQu As Object)
    End Sub


    Private Sub ThreadEndDeleteSMSMessage(ByVal dev As AirDevice,
                                          ByVal smsGroup As AirSMSGroup,
                                          ByVal lnSId As Long,
                                          ByVal listSMSMessage As List(Of String),
                                          ByVal blnResult As Boolean)

    End Sub


    Public Sub DeleteSMSMessageSucceed(ByVal dev As AirDevice,
                                ByVal smsGroup As AirSMSGroup,
                                ByVal listSMSMessage As List(Of String),
                                ByVal lnSId As Long)
        ' ToList fixes the matches before any removal, because removing from Items while still
        ' enumerating them would break the enumeration. Ids are compared with List.Contains, so an
        ' id given twice still removes its message once.
        For Each sms In lstSMSMessage.Items.Cast(Of SMSMessage).Where(Function(m) listSMSMessage.Contains(m.Id)).ToList()
            lstSMSMessage.Items.Remove(sms)
        Next
        ' Reloads the conversation list with this conversation chosen, so its row reflects the
        ' removal.
        RefreshSMSGroupSelect(dev, smsGroup.uuid)
    End Sub


    ''' <summary>
    ''' Lists the phone's conversations again, with the given one chosen.
    ''' </summary>
    Public Sub RefreshSMSGroupSelect(ByVal dev As AirDevice, ByVal strGroupID As String)
        ' Only the phone whose conversations the group control shows is refreshed; events for
        ' another phone are ignored. CInt turns the uuid text into the numeric group id, so a uuid
        ' that is not a number throws InvalidCastException here.
        If dev.SerialNumber = mSgcSMSGroupControl.Device.SerialNumber Then mSgcSMSGroupControl.LoadSMSGroups(CInt(strGroupID))
    End Sub


    ''' <summary>
    ''' Deletes the whole conversation from the phone, then from the page.
    ''' </summary>
    Private Sub DeleteSMSGroup(ByVal dev As AirDevice,
                               ByVal smsGroup As AirSMSGroup,
                               ByVal smsRow As AirDataGridViewRow)
        ' The phone is asked on the page's thread and answers True or False. On True the page
        ' drops the conversation; on False the label shows that nothing was deleted.
        ' btnAllDelete_Click calls this with Nothing as the row.
        If dev.DeleteSMS(smsGroup.GroupId) Then DeleteSMSGroupSucceed(dev, smsGroup) Else ShowDeleteGroupFailure(dev, smsGroup)
    End Sub


    Private Sub ThreadDeleteSMSGroupMessage(ByVal objQu As Object)

    End Sub


    Private Sub ThreadEndDeleteSMSGroupMessage(ByVal dev As AirDevice,
                                          ByVal smsGroup As AirSMSGroup,
                                          ByVal smsRow As AirDataGridViewRow,
                                          ByVal blnResult As Boolean)
    End Sub


    Public Sub DeleteSMSGroupSucceed(ByVal dev As AirDevice,
                                     ByVal smsGroup As AirSMSGroup)
        ' Discards SMSMessageControl's control for this phone and conversation, so a later opening
        ' of the same group does not get it back.
        SMSMessageControl.RemoveSMSMessageControl(dev, smsGroup)
        ' Unhooks the deleted conversation's handlers and empties the message list before the
        ' conversation list is reloaded.
        SetSMSMessageControl(Nothing)
        ' The delete state ends with the conversation gone, so the batch-delete button returns and
        ' single selection is restored.
        SwitchDeleteState(False)
        ' Reloads the phone's conversations with no selection given, since the deleted one can no
        ' longer be chosen.
        mSgcSMSGroupControl.LoadSMSGroups()
    End Sub


    Private Sub DeleteSMSGroupRow(ByVal dgv As tbDataGridViewEx,
                                    ByVal smsGroup As AirSMSGroup)

    End Sub


    Private Sub ReplySearchSMS(ByVal strReplyText As String)
    End Sub


    Private Function GetReyplySMS(ByVal strReplyText As String) As SMSMessage
        Return Nothing
    End Function

    Private Sub SendSMS(ByVal sendSMS As SMSMessage)

    End Sub


    Private Sub ThreadQueueSendSMS(ByVal obj As Object)
    End Sub


    Public Sub ThreadSendSMS(ByVal dev As AirDevice,
                            ByVal smsGroup As AirSMSGroup,
                            ByVal sms As quameVik.CoreFoundation.SMSMessage)
    End Sub



    Public Sub ThreadEndSendSMS(ByVal dev As AirDevice,
                                ByVal smsGroup As AirSMSGroup,
                               ByVal sms As quameVik.CoreFoundation.SMSMessage)

    End Sub

#End Region

#Region "SMS Message Control"

    Private Sub mSmcSMSMessageControl_FailureGetSMSMessageEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    End Sub

    Private Sub mSmcSMSMessageControl_HaveGetToEndEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal lonMaxTimestamp As Long)
    End Sub


    Private Sub mSmcSMSMessageControl_StartGetSMSMessageEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    End Sub


    Private Sub mSmcSMSMessageControl_AddBeforeMessageEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSMSMessage As List(Of SMSMessage), ByVal lonMaxTimestamp As Long)
        ' AddSMSMessage inserts from index 0 upward, so a batch [a, b, c] of older messages lands
        ' above the existing items in that same order. The timestamp is turned into text but not
        ' used by AddSMSMessage.
        AddSMSMessageBefore(smsGroup, listSMSMessage, lonMaxTimestamp.ToString())
    End Sub

    ''' <summary>
    ''' Messages that came into the open conversation (raised from the control's own thread).
    ''' </summary>
    Private Sub mSmcSMSMessageControl_AddAfterMessageEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSmsMessage As List(Of SMSMessage), ByVal lonMinTimestamp As Long)
        ' The reference check drops messages for a conversation that is no longer open, since
        ' another conversation may have been chosen between the event and its run on the page's
        ' thread. Matching messages are appended after the last item.
        OnPage(Sub() If mSmcSMSMessageControl?.Group Is smsGroup Then AddSMSMessageAfter(smsGroup, listSmsMessage, lonMinTimestamp.ToString(), dev))
    End Sub

    Private Sub mSmcSMSMessageControl_UpdateMessageStatusEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal smsMessage As SMSMessage, ByVal smsStatus As MessageStatus)
    End Sub


    Private Sub mSmcSMSMessageControl_NoSelectedContactEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
    End Sub


    Private Sub mSmcSMSMessageControl_DeleteSMSMessageFailureEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        ' This handler goes through ShowDeleteSMSMessageFailure, which uses OnPage, so the label
        ' is changed on the page's thread.
        ShowDeleteSMSMessageFailure(dev, smsGroup)
    End Sub

    Private Sub ShowDeleteSMSMessageFailure(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        ' Message delete failures reuse the conversation-delete failure text.
        OnPage(Sub() ShowDeleteGroupFailure(dev, smsGroup))
    End Sub


    Private Sub mSmcSMSMessageControl_DeleteSMSMessageSucceedEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listSMSMessage As List(Of String))
        ' The 0 goes into the lnSId parameter, which DeleteSMSMessageSucceed does not read; OnPage
        ' keeps the list changes on the page's thread.
        OnPage(Sub() DeleteSMSMessageSucceed(dev, smsGroup, listSMSMessage, 0))
    End Sub

#End Region

#Region "SMS Group Control"


    Private Sub SetSMSMessageControl(ByVal smsGroup As AirSMSGroup)
        ' The old control's five handlers are removed first. If the same control comes back for
        ' the same group, adding without removing would subscribe twice and list each incoming
        ' message twice.
        If mSmcSMSMessageControl IsNot Nothing Then
            RemoveHandler mSmcSMSMessageControl.AddBeforeMessageEvent, AddressOf mSmcSMSMessageControl_AddBeforeMessageEvent
            RemoveHandler mSmcSMSMessageControl.AddAfterMessageEvent, AddressOf mSmcSMSMessageControl_AddAfterMessageEvent
            RemoveHandler mSmcSMSMessageControl.MessageChange, AddressOf mSmcSMSMessageControl_MessageChange
            RemoveHandler mSmcSMSMessageControl.DeleteSMSMessageSucceedEvent, AddressOf mSmcSMSMessageControl_DeleteSMSMessageSucceedEvent
            RemoveHandler mSmcSMSMessageControl.DeleteSMSMessageFailureEvent, AddressOf mSmcSMSMessageControl_DeleteSMSMessageFailureEvent
        End If
        ' Emptied before the next control raises anything, so messages of two conversations never
        ' mix in the list.
        lstSMSMessage.Items.Clear()
        ' With the list empty, nothing is selected, so the remove button is disabled and the count
        ' label refreshed.
        RefreshBtnRemove()
        ' A Nothing group means no conversation is open; the field is then Nothing and the method
        ' stops after clearing.
        mSmcSMSMessageControl = If(smsGroup Is Nothing, Nothing, SMSMessageControl.GetSMSMessageControl(Me.CurrentDevice, smsGroup))
        If mSmcSMSMessageControl Is Nothing Then Return
        ' The five handlers match the five removed above, so each control is subscribed once while
        ' it is open.
        AddHandler mSmcSMSMessageControl.AddBeforeMessageEvent, AddressOf mSmcSMSMessageControl_AddBeforeMessageEvent
        AddHandler mSmcSMSMessageControl.AddAfterMessageEvent, AddressOf mSmcSMSMessageControl_AddAfterMessageEvent
        AddHandler mSmcSMSMessageControl.MessageChange, AddressOf mSmcSMSMessageControl_MessageChange
        AddHandler mSmcSMSMessageControl.DeleteSMSMessageSucceedEvent, AddressOf mSmcSMSMessageControl_DeleteSMSMessageSucceedEvent
        AddHandler mSmcSMSMessageControl.DeleteSMSMessageFailureEvent, AddressOf mSmcSMSMessageControl_DeleteSMSMessageFailureEvent
        ' Called only after every handler is attached, so messages the control delivers through
        ' AddBeforeMessageEvent and the other events reach this page.
        mSmcSMSMessageControl.GetShowSMSMessage()
    End Sub


    Private Sub mSgcSMSGroupControl_InsertRow(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)
    End Sub


    Private Sub mSgcSMSGroupControl_RemoveRowEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer, ByVal blnIsAuto As Boolean)
    End Sub


    Private Sub mSgcSMSGroupControl_SelectedRowEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)
    End Sub

    Private Sub mSgcSMSGroupControl_RefreshRowEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)

    End Sub

    Private Sub mSgcSMSGroupControl_MoveRowEvent(ByVal dev As AirDevice,
                                                 ByVal smsGroup As AirSMSGroup,
                                                 ByVal inOldIndex As Integer,
                                                 ByVal inNewIndex As Integer)

    End Sub

    Private Sub mSgcSMSGroupControl_GetSMSGroupFailureEvent(ByVal args As AirEventArgs)

    End Sub


    Private Sub mSgcSMSGroupControl_HaveGetToEndEvent(ByVal args As AirEventArgs)
    End Sub


    Private Sub mSgcSMSGroupControl_StartGetSMSGroupEvent(ByVal args As AirEventArgs)
    End Sub


    Private Sub mSgcSMSGroupControl_EndGetSMSGroupEvent(ByVal args As AirEventArgs)

    End Sub


    Private Sub ShowSendMessage()

    End Sub

    Private Sub mSgcSMSGroupControl_CannotDeleteSMSGroupEvent(ByVal dev As AirEventArgs)
    End Sub


    Private Sub ShowCannotDelete()
    End Sub


    ''' <summary>
    ''' blnIsDelete is passed ByRef, so any value assigned here is what the event raiser sees after
    ''' the handler returns.
    ''' </summary>
    Private Sub mSgcSMSGroupControl_IsDeleteSMSGroupEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer, ByRef blnIsDelete As Boolean)
    End Sub

    Private Function GetIsDeleteSMSGroup(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer) As Boolean
        Return True
    End Function

    Private Sub mSgcSMSGroupControl_DeletingDeleteSMSGroupEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)
    End Sub


    Private Sub mSgcSMSGroupControl_FailureDeleteSMSGroupEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)
    End Sub


    Private Sub mSgcSMSGroupControl_SucceedDeleteSMSGroupEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal inIndex As Integer)
    End Sub


    ''' <summary>
    ''' A new message to the chosen contacts: an empty conversation until it is sent.
    ''' </summary>
    Private Sub mSgcSMSGroupControl_NewMessageGroupSelectedEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup, ByVal listNewMessageContact As List(Of NewMessageContact))
        ' Any control kept for this phone and group is discarded before SetSMSMessageControl asks
        ' for one, so the new message starts from an empty conversation.
        SMSMessageControl.RemoveSMSMessageControl(dev, smsGroup)
        SetSMSMessageControl(smsGroup)
        ' Set after SetSMSMessageControl has already asked for messages; MessageChange reads this
        ' flag after sending to switch to the conversation the message went into.
        mSmcSMSMessageControl.IsNewMessage = True
        ' Entries come from btnOk_Click. Example: "Ann; 555" gives Ann with her first number, if a
        ' contact of that name has one, and 555 as typed.
        mSmcSMSMessageControl.ListNewMessageContact = listNewMessageContact
    End Sub


    Private Sub mSgcSMSGroupControl_GroupSelectedEvent(ByVal dev As AirDevice, ByVal smsGroup As AirSMSGroup)
        ' The group is kept in mCurrentSMSGroup before its messages are shown.
        mCurrentSMSGroup = smsGroup
        ' Choosing a listed conversation hides the new-message panel, so a new message still being
        ' addressed is dropped.
        pnlNewMessage.Visible = False
        ' Switches the message list to the chosen conversation, unhooking the previous one first.
        SetSMSMessageControl(smsGroup)
    End Sub


    Private Function SetSMSGroupControl(ByVal dev As AirDevice) As SMSGroupControl
        ' Each phone gets its own new group control, made for that phone.
        Dim sgc As New SMSGroupControl(dev)
        sgc.Dock = DockStyle.Fill
        ' Only the selection and group-failure events are wired; the other group-control handlers
        ' on this page are not subscribed here.
        AddHandler sgc.GroupSelectedEvent, AddressOf mSgcSMSGroupControl_GroupSelectedEvent
        AddHandler sgc.GetSMSGroupFailureEvent, AddressOf mSgcSMSGroupControl_GetSMSGroupFailureEvent
        ' The previous control is disposed before the new one is added, so the panel never holds
        ' two group controls. The caller stores the returned control in mSgcSMSGroupControl.
        If mSgcSMSGroupControl IsNot Nothing Then mSgcSMSGroupControl.Dispose()
        pnlGroups.Controls.Add(sgc)
        Return sgc
    End Function

#End Region


End Class
