' Shows the account's system notices in an embedded web page and lets the user answer friend
' requests from it. On load the form shows a loading picture, subscribes to server callbacks and
' raises a fetch flag. Each timer tick that finds the flag raised and no fetch thread running
' clears the flag and starts a background thread. That thread pulls the notices, adds unseen ones
' to a shared list and marks them read, then hands back to the UI thread, which renders the whole
' list as HTML and picks the view. Clicking Accept or Refuse on the page sends a prefixed message
' back through the browser's NewMessage event, which answers the request on the server and renders
' the page again.
Imports quameVik.Components
Imports quameVik.Android
Imports System.Threading
Imports quameVik.CYUSB.JRT

Public Class frmSystemNotify
    '界面
    ''' <summary>
    ''' 界面样式
    ''' </summary>
    Private Enum ViewStyle
        LoadingSystemNotify
        HaveSystemNotify
        NoSystemNotify
    End Enum
    ''' <summary>
    ''' 是否已经加载完成详情列表
    ''' </summary>
    Private blnSystemDetailLoad As Boolean

    ''' <summary>
    ''' 切换界面显示样式
    ''' </summary>
    ''' <param name="view">样式类型</param>
    Private Sub SwitchView(ByVal view As ViewStyle)
        ' Each style leaves exactly one of the loading picture, the no-notice panel and the
        ' browser visible.
        Select Case view
            Case ViewStyle.LoadingSystemNotify
                Me.pnlNoSystemNotify.Visible = False
                Me.picLoading.Visible = True
                Me.wbsSystemDetail.Visible = False
            Case ViewStyle.HaveSystemNotify
                Me.pnlNoSystemNotify.Visible = False
                Me.picLoading.Visible = False
                Me.wbsSystemDetail.Visible = True
            Case ViewStyle.NoSystemNotify
                Me.pnlNoSystemNotify.Visible = True
                Me.picLoading.Visible = False
                Me.wbsSystemDetail.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' 刷新整体界面基本信息
    ''' </summary>
    Private Sub RefreshView()
        Me.lblTitle.Text = "消息通知"
    End Sub

    ''' <summary>
    ''' 初始化内嵌系统消息
    ''' </summary>
    Private Sub InitWebInfoSystem()
        ' Lets the page's Accept and Refuse buttons reach this form; without it, clicks on the
        ' page would go unanswered.
        AddHandler wbsSystemDetail.NewMessage, AddressOf mWbsSystemDetail_NewMessage
    End Sub

    ''' <summary>
    ''' 处理从JS反射过来的事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="strMessage"></param>
    Private Sub mWbsSystemDetail_NewMessage(sender As tbWebBrowser, strMessage As String)
        ' Only messages starting with the friend-request prefix are handled; anything else the
        ' page sends is ignored.
        If strMessage.StartsWith(FriendRequestMessage) Then HandlerFriendRequest(strMessage)
    End Sub

    ''' <summary>
    ''' 跟踪设置页面大小
    ''' </summary>
    Private Sub InitmWbsSystemDetailResize()

    End Sub

    '打开页面
    Private Sub OpenUrl(ByVal strMessage As String)

    End Sub

    Private Sub AddSystemNotifyToWeb(ByVal addSystem As List(Of AirServerNotify))
        ' The whole page is rebuilt from the given list on each call, and the notices are also
        ' embedded as a JSON array in a script variable, while the visible title and text are
        ' HTML-encoded.
        Dim html As New Text.StringBuilder("<html><body><script>var notices = " & Newtonsoft.Json.JsonConvert.SerializeObject(addSystem) & ";</script>")
        For Each n As AirServerNotify In addSystem
            html.Append("<div><b>" & Net.WebUtility.HtmlEncode(n.Title) & "</b> " & Net.WebUtility.HtmlEncode(n.Text))
            ' Buttons are drawn only for friend-request notices not yet answered; once Operation
            ' is set, the next render shows the notice without them.
            If n.FriendId IsNot Nothing AndAlso n.Operation Is Nothing Then
                For Each answer As String In {"1", "0"}
                    ' Each button sends the prefix, the friend id, a bar and the answer, e.g.
                    ' FriendApply followed by the 36-character id, then |1 for Accept or |0 for
                    ' Refuse.
                    html.Append(" <button onclick=""window.external.NewMessage('" & FriendRequestMessage & n.FriendId & "|" & answer & "')"">" & If(answer = "1", "Accept", "Refuse") & "</button>")
                Next
            End If
            html.Append("</div>")
        Next
        ' Assigning DocumentText replaces whatever page was shown before.
        wbsSystemDetail.DocumentText = html.Append("</body></html>").ToString()
    End Sub

    'Initialize-----------------------------------------------------------------------------------
#Region "Initialize"

    '系统消息暂存
    Private mListSystemNotifyID As List(Of String)
    '系统消息列表
    Private mListSystemNotify As List(Of AirServerNotify)
    '取本地数据库数据线程
    Private trdGetSystemNotifyFromDB As Thread
    '取服务端数据线程
    Private mThrGetSystemNotify As Thread
    ''' <summary>
    ''' Raised when a fetch is wanted, on load and when the server pushes a notice, and cleared by
    ''' the timer when it starts one.
    ''' </summary>
    Private mblnAddFromServer As Boolean
    ' A friend request answered on the page: this prefix, the friend's 36-character id, a separator, then 1 (accept) or 0 (refuse).
    Private Const FriendRequestMessage As String = "FriendApply"

    ''' <summary>
    ''' 窗体加载
    ''' </summary>
    ''' <param name="e"></param>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)
        ' Both lists are created before the timer starts, since the fetch thread adds to them.
        mListSystemNotifyID = New List(Of String)
        mListSystemNotify = New List(Of AirServerNotify)
        Me.RefreshView()
        Me.InitWebInfoSystem()
        Me.SwitchView(ViewStyle.LoadingSystemNotify)
        ' Paired with the RemoveHandler in OnFormClosed.
        AddHandler gManager.AirServerCtl.CallBack, AddressOf OnCallBack
        mblnAddFromServer = True
        timGetSystemNotify.Start()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        ' Detaches from the manager's event so it no longer calls into, or keeps a reference to,
        ' the closed form.
        RemoveHandler gManager.AirServerCtl.CallBack, AddressOf OnCallBack
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>
    ''' 超过1分钟的消息
    ''' </summary>
    Private Sub timGetSystemNotify_Tick(sender As Object, e As EventArgs) Handles timGetSystemNotify.Tick
        ' On opening and after a notice is pushed, the notices are fetched again (one fetch at a time).
        If Not mblnAddFromServer OrElse (mThrGetSystemNotify IsNot Nothing AndAlso mThrGetSystemNotify.IsAlive) Then Return
        ' Cleared before the thread starts, so a push that arrives during the fetch raises it
        ' again and a further fetch runs on a later tick.
        mblnAddFromServer = False
        mThrGetSystemNotify = New Thread(AddressOf ThreadGetSystemNotifyFromServer) With {.IsBackground = True}
        mThrGetSystemNotify.Start()
    End Sub

#End Region
    '函数-----------------------------------------------------------------------------------------
#Region "Function"

    ''' <summary>
    ''' 处理添加请求
    ''' </summary>
    ''' <param name="strMessage">JS发过来的消息</param>
    Private Sub HandlerFriendRequest(ByVal strMessage As String)
        Dim blnResult As Boolean
        Dim fId As String

        '通知请求
        Dim strFId = strMessage.Substring(11)
        ' Skipping the 11-character prefix leaves the id, the separator and the answer: for
        ' FriendApply + id + |1, characters 0 to 35 are the id and character 36 is the bar.
        fId = strFId.Substring(0, 36)
        ' Character 37 holds the answer; any value other than 1 leaves blnResult False, which is
        ' sent as refuse.
        If strFId.Substring(37, 1) = "1" Then
            blnResult = True
        End If
        Dim fir As AirFriend = gManager.DoLoadFriendById(fId)
        Me.FriendRequestResult(fir, blnResult)
    End Sub

    ''' <summary>
    ''' 好友添加
    ''' </summary>
    ''' <param name="fir"></param>
    ''' <param name="blnResult"></param>
    Private Sub FriendRequestResult(ByVal fir As AirFriend, ByVal blnResult As Boolean)
        ' The answer is sent to the server as the text accept or refuse.
        fir.Operation = If(blnResult, "accept", "refuse")
        Me.OperationSystemNotify(fir.AirServerNotifyID, fir.Operation)
        ' First expects a listed notice whose Id equals the friend's AirServerNotifyID and throws
        ' if there is none; setting its Operation hides the buttons on the render that follows.
        mListSystemNotify.First(Function(n) n.Id = fir.AirServerNotifyID).Operation = fir.Operation
        Me.ShowSystemNotify()
    End Sub

    ''' <summary>
    ''' 处理系统消息
    ''' </summary>
    ''' <param name="strId">系统消息ID</param>
    ''' <param name="strOperation">处理结果</param>
    Private Sub OperationSystemNotify(ByVal strId As String, ByVal strOperation As String)
        gManager.AirServerCtl.AnswerFriendData(strId, strOperation)
    End Sub
    ''' <summary>
    ''' 设置系统消息是否已读
    ''' </summary>
    ''' <param name="strId"></param>
    ''' <param name="strState"></param>
    Private Sub SetSystemNotifyState(ByVal strId As String, ByVal strState As String)
        gManager.AirServerCtl.SetNoticeState(strId, strState)
    End Sub

#End Region
    '方法-----------------------------------------------------------------------------------------
#Region "Method"

    ''' <summary>
    ''' 显示系统消息
    ''' </summary>
    Public Sub ShowSystemNotify()
        Me.AddSystemNotifyToWeb(mListSystemNotify)
        ' An empty list, e.g. a fetch that found no notices, shows the no-notice panel instead of
        ' the browser.
        Me.SwitchView(If(mListSystemNotify.Count > 0, ViewStyle.HaveSystemNotify, ViewStyle.NoSystemNotify))
    End Sub
    ''' <summary>
    ''' 从数据库加载系统消息
    ''' </summary>
    Private Sub GetSystemNotifyFromDB()

    End Sub

    ''' <summary>
    ''' 从数据库加载系统消息
    ''' </summary>
    Private Sub ThreadGetSystemNotifyFromDB()

    End Sub

    ''' <summary>
    ''' 从服务器加载系统消息
    ''' </summary>
    ''' <returns></returns>
    Private Function GetSystemNotifyFromServer() As Boolean
        Try
            ' Each fetch returns the full set of notices, so ids already held are skipped and only
            ' new notices are appended after the earlier ones.
            For Each n As AirServerNotify In gManager.AirServerCtl.GetAccountData("notices").ToObject(Of List(Of AirServerNotify))()
                If Not mListSystemNotifyID.Contains(n.Id) Then
                    mListSystemNotifyID.Add(n.Id)
                    mListSystemNotify.Add(n)
                    ' A notice fetched is shown next, so it is seen.
                    If n.State <> "read" Then Me.SetSystemNotifyState(n.Id, "read")
                End If
            Next
        Catch ex As Net.WebException
            ' A False result makes the fetch thread show the no-notice panel instead of rendering
            ' the list.
            Return False
        Catch ex As Newtonsoft.Json.JsonException ' the server's answer cut short (e.g. while it stops)
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' 从服务器加载系统消息
    ''' </summary>
    Private Sub ThreadGetSystemNotifyFromServer()
        ' Runs on the background thread, so the network call does not block the form.
        Dim blnLoaded As Boolean = Me.GetSystemNotifyFromServer()
        If Not Me.IsHandleCreated Then Return ' closed while loading
        If blnLoaded Then
            ' BeginInvoke moves the rendering onto the UI thread, which owns the browser and
            ' panels.
            Me.BeginInvoke(New MethodInvoker(AddressOf ShowSystemNotify))
        Else
            Me.BeginInvoke(New MethodInvoker(Sub() Me.SwitchView(ViewStyle.NoSystemNotify)))
        End If
    End Sub

    '回调
    Private Sub OnCallBack(ByVal sender As Object, ByVal e As AirEventArgs)
        ' Only raises the flag; the fetch itself starts on the next timer tick, and only if no
        ' fetch is already running.
        If e.EventName = AirMsgType.SystemNotification.ToString() Then mblnAddFromServer = True
    End Sub

    ''' <summary>
    ''' 跟踪调整大小事件
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub frmSystemNotify_Resize(sender As Object, e As EventArgs) Handles Me.Resize

    End Sub
#End Region

End Class
