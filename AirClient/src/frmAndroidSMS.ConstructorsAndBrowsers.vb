' Form that lists SMS messages for Android devices. It creates one hidden, fill-docked web browser
' per connected device and routes each browser's resize and new-message events back into the form.
' Batches of messages go into lstSMSMessage either ahead of the existing rows or after them,
' always keeping their own order. The remove button and the selection label follow the list's
' current selection. The delete buttons hand their work to DeleteSMSMessage for the selected rows,
' or to DeleteSMSGroup for the whole group shown in mSmcSMSMessageControl.
Partial Public Class frmAndroidSMS
    Inherits frmAirBase
    Friend WithEvents btnNoPermissionRetry As quameVik.Components.tbButton
    Friend WithEvents btnNoSMSRetry As quameVik.Components.tbButton
    Friend WithEvents btnBatchDelete As quameVik.Components.tbButton
    Friend WithEvents btnCancelDelete As quameVik.Components.tbButton
    Friend WithEvents btnAllDelete As quameVik.Components.tbButton
    Friend WithEvents btnRemove As quameVik.Components.tbButton
    Friend WithEvents btnFace As quameVik.Components.tbButton
    Friend WithEvents btnSearchFailureReply As quameVik.Components.tbButton
    Friend WithEvents btnRetry As quameVik.Components.tbButton
    Friend WithEvents btnSend As quameVik.Components.tbButton
#Region "旧代码"

    Public Sub New(application As IApplication, iPhone As quameVik.Android.AndroidDevice)
        MyBase.New(application)
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' 在 InitializeComponent() 调用之后添加任何初始化。
    End Sub


    ''' <summary>
    ''' The base form receives the application object before InitializeComponent creates the
    ''' designer controls.
    ''' </summary>
    Public Sub New(application As IApplication)
        MyBase.New(application)

        Me.InitializeComponent()
    End Sub
    Protected Overrides Sub InitControls()
    End Sub
    Private Sub InitFont()
    End Sub
    Private Sub InitDevices()

    End Sub
    Private Sub InitDeviceCount()
    End Sub
    Private Sub InitAllDevDataGridView()

    End Sub
    Protected Overrides Sub SetInterface()
    End Sub
    Private Sub AdjustNewMessageBtnIconPlace()
    End Sub
    Private Sub AddDeviceWebBrowser(dev As quameVik.Android.AirDevice)

    End Sub
    Private Sub InitWebBrowser()
        ' ToList copies the device collection first, so the loop walks a fixed set of devices even
        ' if the framework's collection changes while browsers are being added.
        For Each dev In Program.Framework.Devices.ToList
            AddDeviceWebBrowser(dev)
        Next
    End Sub

    ''' <summary>
    ''' The browser is passed ByRef so the caller's variable holds the new instance. It starts
    ''' hidden and is meant to be shown later for the device it belongs to.
    ''' </summary>
    Private Sub InitWebBrowser(ByRef web As quameVik.Components.tbWebBrowserEx, strName As String)
        web = New quameVik.Components.tbWebBrowserEx()
        Me.Controls.Add(web)
        web.Visible = False
        web.Name = strName
        web.Dock = System.Windows.Forms.DockStyle.Fill
        web.Top = 64
        ' Each browser created here reports chat messages to wbChat_NewMessage. Any browser
        ' created without this handler would never deliver its messages to the form.
        AddHandler web.Resize, AddressOf web_Resize
        AddHandler web.NewMessage, AddressOf wbChat_NewMessage
    End Sub


#Region "WebBrowser相关"
    Private Sub wbNavigate_Error(sender As Object, e As quameVik.Components.WebBrowserNavigateErrorEventArgs)
    End Sub

    Private Sub web_Resize(sender As Object, e As EventArgs)
    End Sub

    Private Sub InitDeviceSelectButton()

    End Sub

    Private Sub SetCurrentWebBrowser()

    End Sub
    Private Function GetDevFromWebBrowser(wbs As quameVik.Components.tbWebBrowserEx) As quameVik.Android.AirDevice
        Return Nothing
    End Function

#Region "新设备申请权限 同步完成后（包括首次同步)"

#Region "webbrowser_NewMessage"

    Private Sub wbChat_NewMessage(sender As quameVik.Components.tbWebBrowser, strMessage As String)

    End Sub

    Private Sub OpenUrl(strMessage As String)

    End Sub

    Private Sub LoadWebBrowserInfo(wbs As quameVik.Components.tbWebBrowserEx)


    End Sub

    Private Sub RefreshWebBrowserInfo(wbs As quameVik.Components.tbWebBrowserEx)

    End Sub

    ''' <summary>
    ''' The message row is refreshed by running SearchSMS again, so the list is rebuilt from the
    ''' current search.
    ''' </summary>
    Private Sub RefreshNewSMSMessageRow(dev As quameVik.Android.AirDevice, strMessage As String)
        SearchSMS()
    End Sub

    Private Function GetChatJson(lstMessage As List(Of quameVik.CoreFoundation.SMSMessage), smsGroup As quameVik.Android.AirSMSGroup, strTime As String, strOrder As String)
        Return Nothing
    End Function

    Private Function GetChatJsonFailuer()
        Return Nothing

    End Function

    Private Sub ShowSMSMessageFailuer(smsGroup As quameVik.Android.AirSMSGroup)
    End Sub
    Private Sub ShowSMSMessageToEnd(smsGroup As quameVik.Android.AirSMSGroup, lonMaxTimestamp As Long)

    End Sub

    ''' <summary>
    ''' Older messages go to the top of the list, and the device is always taken from CurrentDevice.
    ''' </summary>
    Private Sub AddSMSMessageBefore(smsGroup As quameVik.Android.AirSMSGroup, listSMSMessage As List(Of quameVik.CoreFoundation.SMSMessage), strTime As String)
        AddSMSMessage(smsGroup, listSMSMessage, strTime, "before", Me.CurrentDevice)
    End Sub

    ''' <summary>
    ''' Newer messages go to the bottom of the list, for whichever device the caller passes in.
    ''' </summary>
    Private Sub AddSMSMessageAfter(smsGroup As quameVik.Android.AirSMSGroup, listSMSMessage As List(Of quameVik.CoreFoundation.SMSMessage), strTime As String, dev As quameVik.Android.AirDevice)
        AddSMSMessage(smsGroup, listSMSMessage, strTime, "after", dev)
    End Sub
#End Region

    Private Sub AddSMSMessage(smsGroup As quameVik.Android.AirSMSGroup, listSMSMessage As List(Of quameVik.CoreFoundation.SMSMessage), strTime As String, strOrder As String, dev As quameVik.Android.AirDevice)
        ' With "before", two messages are inserted at positions 0 and 1, above the existing rows
        ' and in their given order. With "after" and 5 existing rows, they are placed at positions
        ' 5 and 6. Any other order string behaves like "after".
        Dim index As Integer = If(strOrder = "before", 0, lstSMSMessage.Items.Count)
        For Each sms In listSMSMessage
            lstSMSMessage.Items.Insert(index, sms)
            index += 1
        Next
    End Sub
    ''' <summary>
    ''' 更新MessageStatus
    ''' </summary>
    ''' <param name="message"></param>
    ''' <param name="status"></param>
    Private Sub UpdateMessageStatus(message As quameVik.CoreFoundation.SMSMessage, status As MessageStatus)

    End Sub

    Private Function GetContactJson(listNewMessageContact As List(Of NewMessageContact))

        Return Nothing
    End Function
#End Region

    Private Sub RefreshBtnRemove()
        ' Removing is only possible while at least one message is selected.
        btnRemove.Enabled = lstSMSMessage.SelectedItems.Count > 0
        ' The count is shown only in batch-delete mode, which is when btnCancelDelete is visible;
        ' for example "3 selected". Otherwise the label is cleared.
        Label1.Text = If(btnCancelDelete.Visible, lstSMSMessage.SelectedItems.Count & " selected", "")
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        DeleteSMSMessage()
    End Sub
    Private Sub btnAllDelete_Click(sender As Object, e As EventArgs) Handles btnAllDelete.Click
        ' If no message control is open, nothing happens. Otherwise the whole group it displays is
        ' deleted for the current device.
        If mSmcSMSMessageControl IsNot Nothing Then DeleteSMSGroup(Me.CurrentDevice, mSmcSMSMessageControl.Group, Nothing)
    End Sub
#End Region
#End Region
End Class
