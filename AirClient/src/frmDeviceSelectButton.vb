' Hosts a device-selection button strip that follows device events from an AirSocket and passes
' user actions to the host form. SetInterface attaches three socket handlers and ReleaseSock, run
' on Dispose, detaches the same three, so Sock must be set before SetInterface runs. Device-list
' changes refresh the display at once and again one second later. The selector button opens a
' single, lazily created frmDevices popup and re-raises its selection, while the refresh and
' remove buttons raise events for the host.
Imports quameVik.Android
Imports quameVik.Components
Imports quameVik.Device
Partial Public Class frmDeviceSelectButton
  ''' <summary>
  ''' Host form whose SizeChanged is routed to OnResize; stays Nothing when built from an
  ''' IApplication.
  ''' </summary>
  Private mFormParam As Form
  Event OnSelectDevice As EventHandler
  Event OnDeviceSelectedChange As EventHandler(Of AirEventArgs)
  Event OnRefreshClick As EventHandler(Of EventArgs)
  Event OnRemoveClick As EventHandler(Of EventArgs)

  Private mShowDeviceSelectCMSLeft As Integer
  Private mShowDeviceSelectCMSLeftRight As Integer
  Private mShowDeviceSelectCMSRight As Integer

  Private mUnreadCountType As ModuleType
  Private mSock As AirSocket
  ''' <summary>
  ''' Menu built with ModuleType.None; it is handed to frmDevices.Append by the show-all button and
  ''' hidden by HideMenu and OnDeviceChange.
  ''' </summary>
  Private CMS As New tbDeviceSelectContextMenuStrip(ModuleType.None)
  ''' <summary>
  ''' When True, OnDeviceChanged ignores device-list changes.
  ''' </summary>
  Private mFrmClosed As Boolean
  ''' <summary>
  ''' Together with the menu's visibility, decides whether a device change closes the open menu.
  ''' </summary>
  Private IsReceiving As Boolean

  Sub New(ByVal sock As AirSocket, frmParam As Form, uctUnreadCountType As ModuleType)

    ' 此调用是设计器所必需的。
    InitializeComponent()

    ' 在 InitializeComponent() 调用之后添加任何初始化。
    Me.Sock = sock
    ' Detaching on Dispose stops the socket's event lists from keeping references to this disposed
    ' control.
    AddHandler Me.Disposed, AddressOf ReleaseSock

    If frmParam IsNot Nothing Then
      mFormParam = frmParam
      AddHandler mFormParam.SizeChanged, Sub(sender, e) OnResize(e)
    End If

    Me.UnreadCountType = uctUnreadCountType

  End Sub

  ''' <summary>
  ''' Takes the link to the phones from the application's services and starts on the phone chosen
  ''' in the main window; no host form, no unread count.
  ''' </summary>
  Sub New(app As IApplication)
    ' CType throws InvalidCastException if the service is of another type; a missing service gives
    ' a Nothing socket.
    Me.New(CType(app.GetService(GetType(AirSocket)), AirSocket), Nothing, ModuleType.None)
    Me.Device = app.DeviceNow
  End Sub

#Region "thread safely refresh list"
  Private Sub OnDeviceChanged(sender As Object, e As AirEventArgs)
    If mFrmClosed Then Exit Sub

    OnDeviceChange()
    ' The awaiter continuation runs OnDeviceChange a second time once 1000 ms have passed.
    TaskEx.Delay(1000).GetAwaiter().OnCompleted(AddressOf OnDeviceChange)
  End Sub
  Private Sub OnDeviceChange()
    ' Outside the designer, a missing or disposed menu stops the update, since the lines after it
    ' call into CMS.
    If Not IsInDesignMode AndAlso (Me.CMS Is Nothing OrElse CMS.IsDisposed) Then Exit Sub
    If IsReceiving = True AndAlso CMS.Visible = True Then
      ' Hide goes through SafeInvoke because this method runs both from the socket event and from
      ' the delayed continuation.
      Me.CMS.SafeInvoke(Sub() CMS.Hide())
    End If
    RefreshDeviceIcon()
  End Sub
#End Region

  Protected Overrides Sub InitControls()
    MyBase.InitControls()
    btnShowDeviceSelectCMS.BackColor = Color.Transparent
  End Sub

  Protected Overrides Sub SetInterface()
    ' Reads mSock directly, so a Nothing socket here throws NullReferenceException.
    AddHandler mSock.DevicesChanged, AddressOf OnDeviceChanged
    AddHandler mSock.OnCallBack, AddressOf OnCallBack
    AddHandler mSock.DeviceStatusChanges, AddressOf OnDeviceStatusChanges
  End Sub

  Private Sub ReleaseSock(sender As Object, e As EventArgs)
    If mSock Is Nothing Then Exit Sub
    RemoveHandler mSock.DevicesChanged, AddressOf OnDeviceChanged
    RemoveHandler mSock.OnCallBack, AddressOf OnCallBack
    RemoveHandler mSock.DeviceStatusChanges, AddressOf OnDeviceStatusChanges
  End Sub

  Protected Overrides Sub OnMouseEnter(e As EventArgs)
  End Sub

  Public Property Sock As AirSocket
    Get
      Return mSock
    End Get
    Set(value As AirSocket)
      mSock = value
    End Set
  End Property

  Private ReadOnly Property IsInDesignMode As Boolean
    Get
      Return Me.DesignMode
    End Get
  End Property

  Public Property UnreadCountType As ModuleType
    Get
      Return mUnreadCountType
    End Get
    Set(value As ModuleType)
      mUnreadCountType = value
    End Set
  End Property

  Private Sub RefreshControl()
    Me.btnRemove.Visible = False

  End Sub

  Private Sub btnShowAllDevice_Click(sender As Object, e As EventArgs) Handles btnShowAllDevice.Click
    ' Passes both the shared menu and this control to frmDevices.Append.
    frmDevices.Append(CMS, Me)
    RefreshDeviceIcon()
  End Sub

  Private smsDeviceSelect As frmDevices
  Private Sub btnShowDeviceSelectCMS_Click(sender As Object, e As EventArgs) Handles btnShowDeviceSelectCMS.Click
    ' The popup is created once, with the socket current at that moment, and its handler is
    ' attached only then, so repeated clicks add no duplicate subscriptions.
    If smsDeviceSelect Is Nothing Then
      smsDeviceSelect = New frmDevices(Me.mSock)

      AddHandler smsDeviceSelect.OnDeviceSelectedChange, AddressOf smsDeviceSelect_OnDeviceSelectedChange
    End If

    smsDeviceSelect.Append(Me)

    RefreshDeviceIcon()
  End Sub

  Private Sub smsDeviceSelect_OnDeviceSelectedChange(sender As Object, e As AirEventArgs)
    ' Device is stored before the event is re-raised, so host listeners already see the new
    ' selection.
    Me.Device = e.Device
    RaiseEvent OnDeviceSelectedChange(Me, e)
  End Sub

  Protected Overrides Sub OnResize(e As EventArgs)
  End Sub

  Private Sub OnCallBack(sender As Object, e As AirEventArgs)
    RefreshDeviceIcon()
  End Sub

  Private Sub OnDeviceStatusChanges(sender As Object, e As AirDeviceStatusArgs)
    RefreshDeviceIcon()
  End Sub

  Private Sub RefreshDeviceIcon()
  End Sub
  Public Sub HideMenu()
    Me.CMS.Hide()
  End Sub

  Public Sub SelectDevice(dev As AirDevice)
    Me.Device = dev
    RefreshDeviceIcon()
  End Sub

  Public Sub HideLoading()
    Me.picLoading.Hide()

  End Sub
  Public Sub ShowLoading()
    Me.picLoading.Show()
  End Sub

  Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
    RaiseEvent OnRefreshClick(Me, New EventArgs)
    RefreshDeviceIcon()
  End Sub

  Public Sub ShowRemove()
    Me.btnRemove.Visible = True
  End Sub

  Public Sub RemoveImage(imRemove As Image)
    If imRemove Is Nothing Then
      ' Nothing falls back to the remove_normal resource image.
      Me.btnRemove.BackgroundImage = My.Resources.remove_normal
    Else
      Me.btnRemove.BackgroundImage = imRemove
    End If

  End Sub

  Public Sub ShowRefresh()
    Me.btnRefresh.Show()
  End Sub
  Public Sub HideButton()
    Me.btnShowDeviceSelectCMS.Hide()
  End Sub
  Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
    ' The host decides what removing means; this control only signals the click.
    RaiseEvent OnRemoveClick(Me, New EventArgs)
    RefreshDeviceIcon()
  End Sub
End Class
