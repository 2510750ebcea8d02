Imports System.ComponentModel.Design

''' <summary>
''' The main window and the program's one IApplication (FrmMain.Instance, also reached as AppMain,
''' ApplicationPresentation and Program): the signed-in account's phones on the left, the pages in
''' the view area on the right. It passes the account's pushes on to the pages.
''' </summary>
Public Class FrmMain
    Inherits quameVik.Components.tbBaseGuiForm
    Implements IApplication

    ''' <summary>
    ''' Holds the services added and removed through the IServiceContainer members below; GetService
    ''' looks only here, and InitControls puts the AirSocket in first.
    ''' </summary>
    Private ReadOnly mServices As New ServiceContainer()
    ''' <summary>
    ''' The phone chosen in lvDevices, Nothing until a row is selected; only
    ''' lvDevices_SelectedIndexChanged sets it, and RefreshDevices reads its serial number to select
    ''' the same phone again.
    ''' </summary>
    Private mDeviceNow As AirDevice
    ''' <summary>
    ''' The window state seen at the previous Resize, so FrmMain_Resize can tell a return from
    ''' Minimized apart from other size changes.
    ''' </summary>
    Private mLastState As FormWindowState
    ''' <summary>
    ''' Created in InitControls and disposed in FrmMain_FormClosed.
    ''' </summary>
    Private mClipboard As frmClipboard

    ''' <summary>Another phone was chosen in the device list.</summary>
    Public Event OnDeviceChanged As EventHandler(Of AirEventArgs)
    Public Event OnMiniToNormal As EventHandler(Of EventArgs) Implements IApplication.OnMiniToNormal
    Public Event OnCloseMainForm As EventHandler(Of EventArgs) Implements IApplication.OnCloseMainForm
    ''' <summary>
    ''' Raised on the UI thread for every socket push, before the knock-out and device-list checks
    ''' of OnSocketCallBack.
    ''' </summary>
    Public Event ApplyCallBackEvent As EventHandler(Of AirEventArgs) Implements IApplication.ApplyCallBackEvent
    Public Event ContactChanged As EventHandler(Of AirEventArgs) Implements IApplication.ContactChanged
    ''' <summary>
    ''' Raised once for each device DevMgr.HandleAllDevices passes, after an UPDATE_DEVICES_SUCCESS
    ''' push has rebuilt the list.
    ''' </summary>
    Public Event PushRcnectChanged As Action(Of AirDevice) Implements IApplication.PushRcnectChanged
    ''' <summary>
    ''' Raised first in FrmMain_FormClosed, while the socket is still open.
    ''' </summary>
    Public Event OnParentClosed As EventHandler Implements IApplication.OnParentClosed

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>The one main window: the form's default instance, as FrmMain.X reaches it.</summary>
    Public Shared ReadOnly Property Instance As FrmMain
        Get
            ' The Visual Basic default instance of the form, so Instance, GetInstance and
            ' Framework all return that one window.
            Return My.Forms.FrmMain
        End Get
    End Property

    Public Shared Function GetInstance() As IApplication
        Return Instance
    End Function

    Public Shared ReadOnly Property Framework As IApplication
        Get
            Return Instance
        End Get
    End Property

    Private ReadOnly Property Socket As AirSocket
        Get
            ' The socket is not stored in the form: each read goes to DesktopCachedData, so every
            ' part of FrmMain uses that one socket.
            Return DesktopCachedData.Instance.AirSocket
        End Get
    End Property

#Region "IApplication"
    Public ReadOnly Property MainForm As FrmMain Implements IApplication.MainForm
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property DevMgr As AirDeviceManager Implements IApplication.DevMgr, IApplication.Devices
        Get
            ' Both DevMgr and Devices are the socket's DeviceController, read anew on each call.
            Return Socket.DeviceController
        End Get
    End Property

    Public ReadOnly Property DeviceNow As AirDevice Implements IApplication.DeviceNow
        Get
            Return mDeviceNow
        End Get
    End Property

    Public ReadOnly Property MainViewArea As AirViewArea Implements IApplication.MainViewArea
        Get
            Return Me.pnlMainView
        End Get
    End Property

    Public ReadOnly Property ActiveLicense As Object Implements IApplication.ActiveLicense
        Get
            ' Fixed values: no licence object is given, and the licence never counts as expired.
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property LicenseExpired As Boolean Implements IApplication.LicenseExpired
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property Language As LanguageInterface Implements IApplication.Language
        Get
            Return LanguageInterface.GetInstance()
        End Get
    End Property

    ''' <summary>The menu's radio button of the page now shown (FrmMain.PageMenu.vb).</summary>
    Public Function GetClickedItem() As tbRadioButton Implements IApplication.GetClickedItem
        ' Nothing until a menu radio button has been checked.
        Return mClickedItem
    End Function

    Public Function GetClickedItemName() As String Implements IApplication.GetClickedItemName
        ' An empty string, never Nothing, while no page has been chosen.
        Return If(mClickedItem?.Name, "")
    End Function

    Public Sub GotoSettings() Implements IApplication.GotoSettings
        ShowSettings()
    End Sub

    Public Sub ExitApp() Implements IApplication.ExitApp
        ' Close raises FormClosed unless the close is cancelled, and that handler closes the
        ' socket.
        Me.Close()
    End Sub

    Public Sub [Exit]()
        ExitApp()
    End Sub

    Public Sub AddService(serviceType As Type, serviceInstance As Object) Implements IServiceContainer.AddService
        mServices.AddService(serviceType, serviceInstance)
    End Sub

    Public Sub AddService(serviceType As Type, serviceInstance As Object, promote As Boolean) Implements IServiceContainer.AddService
        mServices.AddService(serviceType, serviceInstance, promote)
    End Sub

    Public Sub AddService(serviceType As Type, callback As ServiceCreatorCallback) Implements IServiceContainer.AddService
        mServices.AddService(serviceType, callback)
    End Sub

    Public Sub AddService(serviceType As Type, callback As ServiceCreatorCallback, promote As Boolean) Implements IServiceContainer.AddService
        mServices.AddService(serviceType, callback, promote)
    End Sub

    Public Sub RemoveService(serviceType As Type) Implements IServiceContainer.RemoveService
        mServices.RemoveService(serviceType)
    End Sub

    Public Sub RemoveService(serviceType As Type, promote As Boolean) Implements IServiceContainer.RemoveService
        mServices.RemoveService(serviceType, promote)
    End Sub

    Public Shadows Function GetService(serviceType As Type) As Object Implements IServiceProvider.GetService
        ' Shadows hides the form's own GetService, so a lookup through FrmMain or IServiceProvider
        ' reads mServices only.
        Return mServices.GetService(serviceType)
    End Function
#End Region

    ''' <summary>
    ''' The page, the global hooks (pop-ups on calls, kick-out, clipboard) and the account's events.
    ''' </summary>
    Protected Overrides Sub InitControls()
        ' Registered before ShowHome, so the socket is already in the container when the home page
        ' is built.
        mServices.AddService(GetType(AirSocket), Socket)
        ' Checking rdoHome raises its CheckedChanged, which builds the home page; mDeviceNow is
        ' still Nothing then, so the page gets its phone later through OnDeviceChanged, once
        ' RefreshDevices below selects a row.
        ShowHome()
        SetHooks()
        ' The clipboard's hidden window: reading its handle creates it.
        mClipboard = New frmClipboard()
        Dim hwndClipboard As IntPtr = mClipboard.Handle
        ' Both device events may come from any thread; RefreshDevices posts itself to the UI
        ' thread when needed.
        AddHandler Socket.DevicesChanged, Sub(s, e) RefreshDevices()
        AddHandler Socket.DeviceStatusChanges, Sub(s, e) RefreshDevices()
        AddHandler Socket.CallBack, AddressOf OnSocketCallBack
        ' BeginInvoke posts the event to the UI thread, so ContactChanged handlers may touch
        ' controls.
        AddHandler DevMgr.OnAddContact, Sub(s, e) Me.BeginInvoke(Sub() RaiseEvent ContactChanged(s, e))
        ' Fills the list once at start; selecting a row raises SelectedIndexChanged, which sets
        ' mDeviceNow and tells the pages.
        RefreshDevices()
    End Sub

    Private Sub OnSocketCallBack(sender As Object, e As AirEventArgs)
        ' A push still on its way when the window has closed goes nowhere.
        If Not Me.IsHandleCreated Then Return
        ' Posted asynchronously, so the handlers run on the UI thread after this method has
        ' returned.
        Me.BeginInvoke(Sub()
                           RaiseEvent ApplyCallBackEvent(sender, e)
                           ' The knock-out is found by comparing the push's EventName with the
                           ' enum member's name as a string.
                           If e.EventName = AirMsgType.Knockout.ToString() Then
                               ' Handed the chosen phone, as the pages are: its Exit closes that phone's link.
                               Dim knock As New frmKnockOut(AirKnockOutType.Kickout)
                               knock.SelecteDevice(mDeviceNow)
                               knock.Show()
                           End If
                           ' The list is rebuilt before PushRcnectChanged is raised, so handlers
                           ' see the new devices.
                           If e.EventType = AirEvent.UPDATE_DEVICES_SUCCESS Then
                               RefreshDevices()
                               DevMgr.HandleAllDevices(Sub(dev) RaiseEvent PushRcnectChanged(dev))
                           End If
                       End Sub)
    End Sub

    ''' <summary>
    ''' Lists the account's phones again; the chosen one stays chosen, else the first is.
    ''' </summary>
    Public Sub RefreshDevices()
        ' Without a handle BeginInvoke cannot post, so the call is dropped; InitControls fills the
        ' list later.
        If Not Me.IsHandleCreated Then Return
        If Me.InvokeRequired Then
            ' Posts this same method back onto the UI thread, because the ListView must be changed
            ' there.
            Me.BeginInvoke(New MethodInvoker(AddressOf RefreshDevices))
            Return
        End If

        ' Taken before Clear so the same phone is selected again by serial number, even when the
        ' new list holds a new AirDevice object for it.
        Dim serial As String = mDeviceNow?.SerialNumber
        Me.lvDevices.BeginUpdate()
        Me.lvDevices.Items.Clear()
        For Each dev As AirDevice In DevMgr.GetDevices()
            ' NickName is used when it is not Nothing; otherwise the row shows Name.
            Dim item As ListViewItem = Me.lvDevices.Items.Add(If(dev.NickName, dev.Name))
            item.SubItems.Add(Convert.ToString(dev.Model))
            item.SubItems.Add(dev.OSVersion)
            item.Tag = dev
            item.Selected = dev.SerialNumber = serial
        Next
        Me.lvDevices.EndUpdate()
        ' When no row matched (first fill, or the chosen phone is gone) the first row is selected;
        ' on an empty list nothing is, and mDeviceNow keeps its old device.
        If Me.lvDevices.SelectedItems.Count = 0 AndAlso Me.lvDevices.Items.Count > 0 Then Me.lvDevices.Items(0).Selected = True
    End Sub

    Private Sub lvDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvDevices.SelectedIndexChanged
        ' Clear leaves no selection; ignoring that keeps mDeviceNow instead of setting it to
        ' Nothing.
        If Me.lvDevices.SelectedItems.Count = 0 Then Return
        ' Tag holds the AirDevice stored by RefreshDevices.
        Dim dev As AirDevice = Me.lvDevices.SelectedItems(0).Tag
        ' Compared by reference: the same object again raises nothing, while a new object for the
        ' same phone raises OnDeviceChanged again.
        If dev Is mDeviceNow Then Return
        mDeviceNow = dev
        RaiseEvent OnDeviceChanged(Me, New AirEventArgs() With {.Device = dev})
    End Sub

    Private Sub FrmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' For example, Minimized to Normal or to Maximized raises OnMiniToNormal once; Normal to
        ' Maximized does not.
        If mLastState = FormWindowState.Minimized AndAlso Me.WindowState <> FormWindowState.Minimized Then RaiseEvent OnMiniToNormal(Me, EventArgs.Empty)
        mLastState = Me.WindowState
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        ' pblnCancelClose is left unchanged, so the event handlers cannot stop the close through
        ' it.
        RaiseEvent OnCloseMainForm(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Closing the main window ends the link to the phones, and the clipboard window leaves the clipboard chain.</summary>
    Private Sub FrmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Listeners hear this before the socket and device detection stop below.
        RaiseEvent OnParentClosed(Me, EventArgs.Empty)
        mClipboard.Dispose()
        Socket.Close()
        UsbDeviceDetector.GetInstance().IsTimingEnabled = False
        ' The null-conditional call skips Stop when NearbyDevices is Nothing.
        My.Application.NearbyDevices?.Stop()
    End Sub

    ''' <summary>Hosts the home page (FrmMain.HomePage.vb).</summary>
    Partial Private Sub ShowHome()
    End Sub

    ''' <summary>Pop-ups on calls and kick-out (FrmMain.PopupsAndSettings.vb).</summary>
    Partial Private Sub SetHooks()
    End Sub

    ''' <summary>The settings window (FrmMain.PopupsAndSettings.vb).</summary>
    Partial Private Sub ShowSettings()
    End Sub
End Class
