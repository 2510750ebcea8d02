''' <summary>
''' A floating window that watches the shared socket for message-center and notification events and
''' updates its notification panel when they arrive. On load it sets up an empty-state guide showing
''' Loading, subscribes handlers to the socket, refreshes the view and brings the notification panel
''' forward. Socket callbacks are passed to the UI thread with BeginInvoke before they touch
''' controls. Every handler added while loading is removed in OnFormClosed, so the socket stops
''' calling into the closed form.
''' </summary>
Public Class frmFloatingNotify
    Inherits frmAirBase
    Private mEmptyInfo As frmFloatingEmptyGuide
    Public Sub New(ByVal socket As quameVik.Android.AirSocket)
        MyBase.New(socket)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        igPnlMain.Padding = New Padding(1)

        InitDataGrid()

        ' InitNotify creates mEmptyInfo and hooks OnNotifi before the first RefreshView runs.
        InitNotify()

        HandleMsgCenterEvent()

        RefreshView()

        ' Raises pnlNotify to the top of its container's z-order.
        pnlNotify.BringToFront()

    End Sub

    Private Sub HandleMsgCenterEvent()
        ' handle events from msgcenter
        AddHandler mSocket.OnMsgCenterDeleteAllNotificationFinish, AddressOf OnCallBack

        AddHandler mSocket.OnMsgCenterDeleteNotificationFinish, AddressOf OnCallBack
        AddHandler mSocket.OnMsgCenterNotificationsParsed, AddressOf OnCallBack
        AddHandler mSocket.OnMsgCenterImageDownloaded, AddressOf OnImageDownloadCallBack
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
        ' Records a click under "Notification" each time closing is attempted, even if the base
        ' call set pblnCancelClose to True.
        AirMagnt.GetAndAdd("Notification").AddClickTime()
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        RemoveHandler mSocket.OnMsgCenterDeleteAllNotificationFinish, AddressOf OnCallBack
        RemoveHandler mSocket.OnMsgCenterDeleteNotificationFinish, AddressOf OnCallBack
        RemoveHandler mSocket.OnMsgCenterNotificationsParsed, AddressOf OnCallBack
        RemoveHandler mSocket.OnMsgCenterImageDownloaded, AddressOf OnImageDownloadCallBack
        ' OnNotifi is hooked in InitNotify rather than HandleMsgCenterEvent, so it is detached
        ' here separately; a new delegate for the same method and instance matches the one added.
        RemoveHandler mSocket.OnNotifi, New CEventHandler(Of quameVik.Android.AirEventArgs)(AddressOf OnCallBack)
        MyBase.OnFormClosed(e)
    End Sub
    Private Sub InitDataGrid()

    End Sub

    Private Sub InitNotify()
        mEmptyInfo = New frmFloatingEmptyGuide
        pnlNoNotify.Controls.Add(mEmptyInfo)
        mEmptyInfo.Dock = DockStyle.Fill

        AddHandler mSocket.OnNotifi, New CEventHandler(Of quameVik.Android.AirEventArgs)(AddressOf OnCallBack)

        ' The guide starts in the Loading state.
        mEmptyInfo.SetEmptyType(AirEmptyType.Loading)
    End Sub
    Private Sub RefreshView()

    End Sub

    Private Sub AddNotify(ByVal notify As quameVik.Android.AirNotify)

        RefreshView()

    End Sub

    Private Sub AirDataGridViewRow_DeleteEvent(sender As Object, e As EventArgs)

    End Sub
    Private Sub AirDataGridViewRow_DoubleClick(sender As Object, e As EventArgs)

    End Sub

    Private Sub OnCallBack(ByVal sender As Object, ByVal e As quameVik.Android.AirEventArgs)
        ' BeginInvoke queues the work on the UI thread without blocking the socket's calling
        ' thread; the handle exists because the handlers are attached in OnLoad.
        Me.BeginInvoke(Sub()
                           If e.EventType = quameVik.Android.EventType.Connect Then

                           ElseIf e.EventType = quameVik.Android.EventType.UpdateNotifi Then
                               RefreshView()
                           ElseIf e.EventType = quameVik.Android.EventType.GetNotifiFinish Then
                               RefreshView()

                           ElseIf e.EventType = quameVik.Android.EventType.AddNotifi Then
                               ' Exit Sub leaves only the lambda, so an AddNotifi event whose
                               ' value is not an AirNotify is dropped.
                               If Not TypeOf e.Value Is quameVik.Android.AirNotify Then
                                   Exit Sub
                               End If
                               AddNotify(e.Value)
                           End If
                       End Sub)
    End Sub

    Private Sub OnImageDownloadCallBack(ByVal sender As Object, ByVal e As quameVik.Android.AirImageArgs)
        ' The sender type is checked on the calling thread, so non-notification images never reach
        ' the UI queue.
        If Not TypeOf e.Sender Is quameVik.Android.AirNotify Then
            Exit Sub
        End If

        Me.BeginInvoke(Sub()
                       End Sub)
    End Sub

    Private Sub frmMsgCenter_OnMiniToNormal(sender As Object, e As EventArgs)

    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs)
        RefreshView()

    End Sub
End Class
