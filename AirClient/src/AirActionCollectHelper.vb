' Records user actions (menu clicks, page views, purchase prompts, file sends) as analytics
' events, with every member shared so callers never need an instance. The shared flag CollectClose
' gates collection: each public method that has a body returns at once while it is True. The
' shared flag mShowTdLog is fixed once, when the type initializes, by whether a log file exists in
' the data folder. It decides whether events go to AirDesktopTalkingDataSDK, to NzCollect, or, for
' the management and floating-form clicks, to both. Short overloads fill in a default (the "-1"
' value, AirNoneModelKey, True or NONE_SUCCEED) and forward to a fuller overload, while the
' module-operation clicks build a JSON object with GetOperateActionInfo and hand its array to
' AddToDB.
Imports quameVik.Android
Imports quameVik.CoreFoundation
Imports quameVik.Components
Imports System.IO

''' <summary>
''' Holds no instance state, so every caller shares the same two flags and changes to them affect
''' all later calls process-wide.
''' </summary>
Public Class AirActionCollectHelper
    ''' <summary>
    ''' Global switch for collection; setting it True from anywhere makes later calls into the
    ''' methods with bodies return without recording anything.
    ''' </summary>
    Public Shared CollectClose As Boolean
    Private Shared mGA As quameVik.Android.GATracker
    ''' <summary>
    ''' True only when the log file was found when the type initialized; it is not re-read later, so
    ''' creating or deleting the file takes effect only in a new process.
    ''' </summary>
    Private Shared mShowTdLog As Boolean

    ''' <summary>
    ''' The shared constructor runs once, before the first access to any shared member. A caller
    ''' that assigns CollectClose therefore has its value applied after these defaults, not
    ''' overwritten by them.
    ''' </summary>
    Shared Sub New()

        ' Collection starts enabled until some caller switches it off.
        CollectClose = False

        mGA = New quameVik.Android.GATracker

        mShowTdLog = False

        ' File.Exists returns False instead of throwing when the file is missing or the path
        ' cannot be checked, so a missing data folder simply leaves the flag False. The False
        ' assignment above is overwritten here.
        mShowTdLog = System.IO.File.Exists(Path.Combine(GetFolderPath(FolderStyle.Data), Resources.Log_Filr_Name))

    End Sub


    '' AirDroid
    '' /{function}/home

#Region "Action Model"

    Public Shared Sub ClickDeviceHomePageChild(socket As AirSocket, device As AirDevice, model As AirModelKey)
    End Sub

    '' /thumb
    '' /manage
    '' /mirror
    '' /files


    Public Shared Sub ClickDeviceHomePageChild(model As AirModelKey, strValue As String)

        ' Checked before delegating, so a closed collector does no work even though ClickMenu is a
        ' separate public entry point.
        If (CollectClose) Then Return

        ' Only the model and value are forwarded; this overload has no device to pass on.
        Call ClickMenu(model, strValue)
    End Sub

    '' /login
    '' /signup
    '' /forget
    '' AirClient
    '' /send

    Public Shared Sub ClickLoginChild(model As AirModelKey)
    End Sub


    Public Shared Sub ClickLoginChild(model As AirModelKey, strValue As String)
    End Sub


    '' /call/answer
    '' /call/answer/part/80
    '' /call/answer/full/80
    '' /call/answer/part/30
    '' /call/answer/full/30
    '' /call/hangup
    '' /sms/sms_send
    '' /settings
    '' /incall

    Public Shared Sub ClickPopupChild(device As AirDevice, model As AirModelKey)
    End Sub

    Public Shared Sub ClickPopupChild(device As AirDevice, model As AirModelKey, strValue As String)
    End Sub


    Public Shared Sub ClickPopupChild(device As AirDevice, model As AirModelKey, result As FunctionSucceed, strValue As String)

    End Sub

    Public Shared Sub ShowPopupChild(device As AirDevice, model As AirModelKey)
    End Sub

#End Region


#Region "Floating Menu "


    Public Shared Sub RightMenuClick(device As AirDevice, inCount As Integer)
    End Sub

#End Region


#Region "UserCenter"

    '' A5_A_7
    '' /{function}/user
    '' /signin
    '' /signout

    Public Shared Sub ClickUserCenterChild(device As AirDevice, model As AirModelKey)
        ' The device is dropped and NONE_SUCCEED is supplied as the state, so this click is logged
        ' the same way as a state-less call to the two-argument overload.
        ClickUserCenterChild(model, NONE_SUCCEED)
    End Sub

    Public Shared Sub ClickUserCenterChild(model As AirModelKey, state As FunctionSucceed)
    End Sub

#End Region

#Region "FileTransfer"

#Region "File Transfer"
    '' A5_A_4
    '' /{function}/files
    '' /{function}/files/pick
    '' /{function}/files/open
    '' /{function}/files/item

    Public Shared Sub ClickFileTransferChild(device As AirDevice, model As AirModelKey)

    End Sub

    Public Shared Sub ClickFileTransferChild(device As AirDevice, model As AirModelKey, strValue As String)

    End Sub

    Public Shared Sub ClickFileTransferChild(device As AirDevice, model As AirModelKey, state As FunctionSucceed)

    End Sub

    '' /{function}/files/download_result/succeed
    '' /{function}/files/download_result/failure
    '' /{function}/notifications_send_file/download_result/succeed
    '' /{function}/notifications_send_file/upload_result/succeed

    Public Shared Sub ActionOnFileTransfer(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey, action As ActionDataType)
    End Sub

#End Region


#Region "Photo Moudle"

#End Region

#Region "Video Module"

#End Region

#End Region


#Region "Contact Module"

#End Region

#Region "SMS Module"
    '' A5_A_5
    '' /{function}/sms
    '' /sms/sms_send

    Public Shared Sub ClickSMSChild(device As AirDevice, model As AirModelKey)


    End Sub

#End Region


#Region "CallHistory Module"
    '' A5_A_3
    '' /{function}/call_history

    Public Shared Sub ClickCallHistroryChild(device As AirDevice, model As AirModelKey)

    End Sub
#End Region


#Region "Contact Module"

    Public Shared Sub ClickContactChild(device As AirDevice, model As AirModelKey)

    End Sub

#End Region

#Region "Notification"

    '' A5_A_9
    '' /{function}/notifications
    '' /{function}/notifications/clear_all
    '' /{function}/notifications/clear
    ''  A10
    ''  /notification_clear


    Public Shared Sub ClickNotificationChild(device As AirDevice, model As AirModelKey)

    End Sub

    Public Shared Sub ClickNotificationChild(device As AirDevice, model As AirModelKey, type As ActionDataType)
    End Sub


    '' A5_A_10_B
    '' /{function}/notifications_settings/switch
    '' /{function}/notifications_settings/dnd
    '' /{function}/notifications_settings/preview
    '' /{function}/notifications_settings/foreground
    '' /{function}/notifications_settings/lock_screen
    '' /{function}/notifications_settings/switch/off
    '' /{function}/notifications_settings/switch/on

    Public Shared Sub ClickSystemNotificationChild(device As AirDevice, model As AirModelKey, type As ActionDataType)
    End Sub

    Public Shared Sub ClickSystemNotificationChild(device As AirDevice, model As AirModelKey)
    End Sub


    '' A5_A_10_B
    '' /{function}/notifications_authority
    '' /{function}/notifications_authority/cancel
    '' /{function}/notifications_authority/enable

    Public Shared Sub ClickOpenNotifyGuidance(device As AirDevice, model As AirModelKey, type As ActionDataType)

    End Sub

#End Region

#Region "Mirror"
    '' A5_A_6
    '' /{function}/mirror
    '' /{function}/mirror/320
    '' /{function}/mirror/160
    '' /{function}/mirror/480
    '' /{function}/mirror/720
    '' /mirror/rotate_left
    '' /mirror/rotate_right
    '' /mirror/zoom_in
    '' /mirror/zoom_out
    '' /mirror/resolution/320
    '' /mirror/resolution/480
    '' /mirror/resolution/720
    '' /mirror/resolution/960
    ''  A6_A6

    Public Shared Sub ClickAirMirrorChild(model As AirModelKey)

        ' Mirror clicks without a device go through the generic menu path rather than the JSON
        ' path used by the device overload below.
        If (CollectClose) Then Return

        Call ClickMenu(model)
    End Sub


    ''' <summary>
    ''' Same as above but carries a value, for example a resolution choice, through to ClickMenu.
    ''' </summary>
    Public Shared Sub ClickAirMirrorChild(model As AirModelKey, strValue As String)

        If (CollectClose) Then Return

        Call ClickMenu(model, strValue)
    End Sub

    ''' <summary>
    ''' The "-1" default matches the default of GetOperateActionInfo's strValue, so omitting the
    ''' value here behaves like omitting it there.
    ''' </summary>
    Public Shared Sub ClickAirMirrorChild(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return

        ' ModuleOperate is passed as the source model and Site as the data type. No socket is
        ' supplied, and 0 with an empty message fill the success and error slots.
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        ' The JSON object's array form, not the object itself, is what AddToDB accepts.
        Call AddToDB(objJson.getJsonArray)

    End Sub
#End Region

#Region "Others"

    ''' <summary>
    ''' Follows the same build-then-store pattern as the device overload of ClickAirMirrorChild. The
    ''' overloads for IME, other, cloud, dial pad and clipboard differ only in the model key the
    ''' caller supplies.
    ''' </summary>
    Public Shared Sub AirIMEChild(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        Call AddToDB(objJson.getJsonArray)
    End Sub

    ''' <summary>
    ''' Catch-all entry for device actions that have no dedicated helper; the payload shape matches
    ''' the other module-operation methods.
    ''' </summary>
    Public Shared Sub ClickOther(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        Call AddToDB(objJson.getJsonArray)
    End Sub

    ''' <summary>
    ''' Same pattern as the other module-operation methods.
    ''' </summary>
    Public Shared Sub ClickAirCloudChild(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        Call AddToDB(objJson.getJsonArray)
    End Sub

    ''' <summary>
    ''' Same pattern as the other module-operation methods.
    ''' </summary>
    Public Shared Sub ClickDialPadChild(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        Call AddToDB(objJson.getJsonArray)
    End Sub

    ''' <summary>
    ''' Same pattern as the other module-operation methods.
    ''' </summary>
    Public Shared Sub ClipBoardChild(device As AirDevice, model As AirModelKey, Optional strValue As String = "-1")
        If (CollectClose) Then Return
        Dim objJson As JsonObject = GetOperateActionInfo(Nothing, device, ModuleOperate, model, ActionDataType.Site,
                                                         0, "", strValue)
        Call AddToDB(objJson.getJsonArray)
    End Sub

#End Region

#Region "Menu"

    Public Shared Sub ClickMenu(model As AirModelKey)
    End Sub

    Public Shared Sub ClickMenu(model As AirModelKey, strValue As String)
    End Sub

    Public Shared Sub ClickSettingChild(model As AirModelKey)
    End Sub

    Public Shared Sub ClickSettingChild(model As AirModelKey, strValue As String)
    End Sub

    Public Shared Sub NoActionEvent(sourceModel As AirModelKey, model As AirModelKey, strValue As String)
    End Sub

#End Region


#Region "Feedback"

    Public Shared Sub ClickFeedback(model As AirModelKey)
    End Sub

    Public Shared Sub FeedbackTransferResult(model As AirModelKey)
    End Sub

    Public Shared Sub ClickFeedback(model As AirModelKey, strValue As String)
    End Sub


#End Region


#Region "Floating Form "

    ''' <summary>
    ''' Sends counts instead of a click. For example, 3 files and 1 folder become the pairs
    ''' "file_count"="3" and "folder_count"="1" stored under the model's name.
    ''' </summary>
    Public Shared Sub SendFileInFloatingForm(device As AirDevice, model As AirModelKey, intFileCount As Integer, intFoderCount As Integer)
        If (CollectClose) Then Return

        ' A fresh dictionary per call, so the two fixed keys can never collide and Add cannot
        ' throw for a duplicate key.
        Dim dicOld As New Dictionary(Of String, String)

        ' The Integer is converted implicitly to String when added, because the dictionary holds
        ' String values.
        Call dicOld.Add("file_count", intFileCount)
        Call dicOld.Add("folder_count", intFoderCount)
        ' The third argument is Nothing; only the dictionary of new values is supplied.
        Call NzCollect.SetNewValueByDic(device, model.Name, Nothing, dicOld)
    End Sub

    ''' <summary>
    ''' Convenience overload that supplies the default value "-1" and forwards.
    ''' </summary>
    Public Shared Sub ClickFloatingForm(device As AirDevice, model As AirModelKey)

        If (CollectClose) Then Return

        ' The callee checks CollectClose again, so calling either overload directly is gated the
        ' same way.
        Call ClickFloatingForm(device, model, "-1")
    End Sub

    ''' <summary>
    ''' Unlike the purchase methods, the NzCollect-side event is always recorded here, and the
    ''' TalkingData event is sent in addition when the log flag is set.
    ''' </summary>
    Public Shared Sub ClickFloatingForm(device As AirDevice, model As AirModelKey, strValue As String)

        If (CollectClose) Then Return

        ' AirModeKeyNone stands as the source model because a floating-form click has no
        ' originating page.
        Call NoActionEvent(AirModeKeyNone, model, strValue)

        ' The TalkingData event uses the model name as its event id and the current local time.
        If (mShowTdLog) Then
            Call AirDesktopTalkingDataSDK.onEventUnknown(model.Name, Date.Now)
        End If
    End Sub


#End Region


    '' A5_A_10


#Region "USB connection"

    '' A5_A_11
    '' /{function}/usb_connection
    '' /usb_connection_authority


    Public Shared Sub ClickUSBConnection(device As UsbDevice, model As AirModelKey)
    End Sub


#End Region

#Region "File Management"
    '' A5_A_12
    '' /{function}/filemangement

    Public Shared Sub SendFileInFileMangement(device As AirDevice, model As AirModelKey, intFileCount As Integer, intFoderCount As Integer)
        ' Identical payload to SendFileInFloatingForm; only the model key distinguishes the
        ' file-management source.
        If (CollectClose) Then Return

        Dim dicOld As New Dictionary(Of String, String)

        Call dicOld.Add("file_count", intFileCount)
        Call dicOld.Add("folder_count", intFoderCount)
        ' Keyed by model.Name, so two models with the same name are indistinguishable in the
        ' stored data.
        Call NzCollect.SetNewValueByDic(device, model.Name, Nothing, dicOld)
    End Sub
    ''' <summary>
    ''' Forwards with the default value "-1".
    ''' </summary>
    Public Shared Sub ClickFileMangement(device As AirDevice, model As AirModelKey)
        If (CollectClose) Then Return
        Call ClickFileMangement(device, model, "-1")
    End Sub

    ''' <summary>
    ''' Mirrors ClickFloatingForm: NoActionEvent is always recorded, and TalkingData is also used
    ''' when the log flag is set.
    ''' </summary>
    Public Shared Sub ClickFileMangement(device As AirDevice, model As AirModelKey, strValue As String)
        If (CollectClose) Then Return

        ' No originating page, so AirModeKeyNone is the source.
        Call NoActionEvent(AirModeKeyNone, model, strValue)

        If (mShowTdLog) Then
            Call AirDesktopTalkingDataSDK.onEventUnknown(model.Name, Date.Now)
        End If
    End Sub


#End Region

#Region "MainTrasfer"
    ''' <summary>
    ''' A call without an explicit result is treated as a successful one.
    ''' </summary>
    Public Shared Sub ClickTransferList(device As AirDevice, model As AirModelKey)
        Call ClickTransferList(device, model, True)
    End Sub

    Public Shared Sub ClickTransferList(device As AirDevice, model As AirModelKey, blnResult As Boolean)
    End Sub

#End Region

#Region "Photo Management"

    '' A5_A_13
    '' /{function}/photos

    Public Shared Sub SendFileInPhotoMangement(device As AirDevice, model As AirModelKey, intFileCount As Integer, intFoderCount As Integer)
        ' Same count payload as the other SendFileIn methods, tagged with the photo-management
        ' model.
        If (CollectClose) Then Return

        Dim dicOld As New Dictionary(Of String, String)

        Call dicOld.Add("file_count", intFileCount)
        Call dicOld.Add("folder_count", intFoderCount)
        Call NzCollect.SetNewValueByDic(device, model.Name, Nothing, dicOld)
    End Sub

    ''' <summary>
    ''' Forwards with the default value "-1".
    ''' </summary>
    Public Shared Sub ClickPhotoMangement(device As AirDevice, model As AirModelKey)
        If (CollectClose) Then Return

        Call ClickPhotoMangement(device, model, "-1")
    End Sub

    ''' <summary>
    ''' Same dual path as ClickFileMangement.
    ''' </summary>
    Public Shared Sub ClickPhotoMangement(device As AirDevice, model As AirModelKey, strValue As String)

        If (CollectClose) Then Return

        Call NoActionEvent(AirModeKeyNone, model, strValue)

        If (mShowTdLog) Then
            Call AirDesktopTalkingDataSDK.onEventUnknown(model.Name, Date.Now)
        End If
    End Sub

#End Region

#Region "New Version"

    Private Shared Sub AddToDB(arrData As JsonArray)
    End Sub

    Private Shared Function GetJsonObject(data As AirOperateActionInfo) As JsonObject

        Return Nothing

    End Function

    Private Shared Function GetOperateActionInfo(socket As AirSocket, device As AirDevice,
                                                 sourceModel As AirModelKey, model As AirModelKey,
                                                 dataType As ActionDataType, Optional Succeed As FunctionSucceed = Nothing,
                                                 Optional errMsg As String = "", Optional strValue As String = "-1") As JsonObject
        Return Nothing
    End Function


#End Region


#Region "TD"

    ''' <summary>
    ''' A view without a known origin is recorded with AirNoneModelKey as its source.
    ''' </summary>
    Public Shared Sub ViewOnBuyPremium(device As AirDevice, model As AirModelKey)
        If (CollectClose) Then Return
        Call ViewOnBuyPremium(device, model, AirNoneModelKey)
    End Sub

    ''' <summary>
    ''' The two destinations are exclusive here: with the log flag set only TalkingData receives the
    ''' event, otherwise only NzCollect does.
    ''' </summary>
    Public Shared Sub ViewOnBuyPremium(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey)

        If (CollectClose) Then Return

        '56
        ' /{function}/buyprofile

        If (mShowTdLog) Then
            ' Fixed event id for the purchase page view, matching the note above.
            Dim strAction As String = "56"
            Dim dicTDBackData As Dictionary(Of String, String) = New Dictionary(Of String, String)

            ' The page name is the only payload field, taken from the model key.
            Call dicTDBackData.Add("page_name", model.Name)

            Call AirDesktopTalkingDataSDK.onEvent(strAction, Date.Now, dicTDBackData)
        Else
            ' The NzCollect view record receives the device and model but not sourceModel.
            Call NzCollect.ActionViewClick(device, model)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with AirNoneModelKey as the source.
    ''' </summary>
    Public Shared Sub ClickonBuyPremium(device As AirDevice, model As AirModelKey, blnIsOK As Boolean)
        If (CollectClose) Then Return
        Call ClickonBuyPremium(device, model, AirNoneModelKey, blnIsOK)
    End Sub

    '57
    ' /{function}/buyprofile/ok
    ' /{function}/buyprofile/cancel

    Public Shared Sub ClickonBuyPremium(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey, blnIsOK As Boolean)
        ' As with the view event, TalkingData and NzCollect are alternatives, chosen by the log
        ' flag.
        If (CollectClose) Then Return

        If (mShowTdLog) Then
            Dim strAction As String = "57"
            Dim dicTDBackData As Dictionary(Of String, String) = New Dictionary(Of String, String)

            ' IIf evaluates both branches and returns Object, which is converted to String on
            ' insert. For example, blnIsOK = False stores "cancel".
            Call dicTDBackData.Add("state", IIf(blnIsOK, "ok", "cancel"))

            Call AirDesktopTalkingDataSDK.onEvent(strAction, Date.Now, dicTDBackData)
        Else
            ' Named arguments are used, so the order of sourceModel and model here does not depend
            ' on the callee's parameter order. No socket is passed.
            Call NzCollect.ActionClick(socket:=Nothing, device:=device, sourceModel:=sourceModel, model:=model)
        End If
    End Sub

    '58
    '/{function}/buyprofile/payment_total
    ' /{function}/buyprofile/payment_succeed

    Public Shared Sub ActionOnBuyPremium(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey, action As ActionDataType, isSuccess As FunctionSucceed)
    End Sub

#End Region

#Region " KB editing guide Collect"

    ''' <summary>
    ''' Forwards with AirNoneModelKey as the source.
    ''' </summary>
    Public Shared Sub ClickonPointsGruide(device As AirDevice, model As AirModelKey)
        If (CollectClose) Then Return
        Call ClickonPointsGruide(device, model, AirNoneModelKey)
    End Sub

    ''' <summary>
    ''' Guide clicks use event id "59" with an empty payload in TalkingData; otherwise only the
    ''' model's name reaches NzCollect.ClickMenu.
    ''' </summary>
    Public Shared Sub ClickonPointsGruide(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey)
        If (CollectClose) Then Return
        If (mShowTdLog) Then
            Dim strAction As String = "59"
            Dim dicTDBackData As Dictionary(Of String, String) = New Dictionary(Of String, String)

            Call AirDesktopTalkingDataSDK.onEvent(strAction, Date.Now, dicTDBackData)
        Else
            ' The name-only overload of NzCollect.ClickMenu is used, so device and source are not
            ' recorded on this path.
            Call NzCollect.ClickMenu(model.Name)
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the click overload but under event id "60"; the TalkingData payload is again
    ''' empty.
    ''' </summary>
    Public Shared Sub ClickonPointsGruide(device As AirDevice, model As AirModelKey, sourceModel As AirModelKey, action As ActionDataType, isSuccess As FunctionSucceed)
        If (CollectClose) Then Return
        If (mShowTdLog) Then
            Dim strAction As String = "60"
            Dim dicTDBackData As Dictionary(Of String, String) = New Dictionary(Of String, String)

            Call AirDesktopTalkingDataSDK.onEvent(strAction, Date.Now, dicTDBackData)
        Else
            ' Records the same call as the click overload, so on the NzCollect path an action and
            ' a click produce the same record.
            Call NzCollect.ClickMenu(model.Name)
        End If
    End Sub

#End Region

#Region "Current Collent"


    Public Shared Sub SaveActionData(strData As String)
    End Sub

    Public Shared Function GetActionCount(lstJson As List(Of String)) As Integer
        Return 0
    End Function


#End Region

End Class
