' Embeds a remote-view form for one AirDevice inside the main view area and keeps this window
' pinned to that area's screen position and size. The constructor only stores the device, tab
' control and application. InitVNCForm must be called afterwards to create the frmVNC child,
' forward its tip event and add it to the panel. OnLoad subscribes to parent-close, resize-state,
' move and tab-activation notifications. Connection status changes from the child go through
' SwitchView, which records the view style and re-syncs size and location via
' RefreshVNCSizeLoaction; most other handlers re-raise child or button events to this form's
' listeners.
Imports quameVik.Android

Public Class frmBusinessSOSHome
    Inherits quameVik.Components.tbBaseGuiForm
    Implements IAirMirrorHost
    Private mApp As IApplication
    ''' <summary>
    ''' Supplies the split container checked by RefreshBorder, the append-tab menu and the Activated
    ''' event this form listens to.
    ''' </summary>
    Private mTab As frmAirTabControl
    Private mChat As frmBusinessSOSChat
    Private inTopBotton As Integer
    Private mIsOut As Boolean
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses for full screen, size and connect status attach
    ''' when InitVNCForm assigns it; until then they receive nothing.
    ''' </summary>
    Public WithEvents mVNCForm As frmVNC
    Public Event Remove As EventHandler
    Public Event OnClose As EventHandler
    Public Event OnConnectStatusChanged As EventHandler(Of quameVik.Android.AirEventArgs)
    Public Event OnDeviceConnected As EventHandler(Of quameVik.Android.AirEventArgs)
    Public Event OnDisconnected As EventHandler(Of quameVik.Android.AirEventArgs)
    Private _ParentLocation As Point
    Public Property ParentLocation As Point Implements IAirMirrorHost.ParentLocation
        Get
            Return Me._ParentLocation
        End Get
        Set(value As Point)
        End Set
    End Property
    Public Event OnParentLocationChanged As EventHandler Implements IAirMirrorHost.OnParentLocationChanged
    Public Event OnHideDeviceInfo As EventHandler
    Public Shadows Event OnStartAnnotation As EventHandler
    Public Shadows Event OnEndAnnotation As EventHandler
    Public Event TipSent As EventHandler(Of quameVik.Android.AirEventArgs(Of quameVik.Android.TipInfo))
    Public Event Retry As EventHandler

    Public Sub New(ByVal dev As quameVik.Android.AirDevice, ByVal tab As frmAirTabControl, app As IApplication)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Me.BackColor = Instance.ThemeColor.Win10BackColor
        mDevice = dev
        mTab = tab
        mApp = app
        Me.Icon = GetAppIcon()

    End Sub
    Private mIsRefreshVNCSizeLoaction As Boolean

    ''' <summary>
    ''' Last style passed to SwitchView, replayed by RefreshVNCSizeLoaction after a geometry change;
    ''' it starts as Loading, the enum's zero member.
    ''' </summary>
    Dim mViewStyleNow As ViewStyle
    Dim mDeviceWidth As Integer
    Dim mHasDisconnected As Boolean
    Dim deviceInfo As ucRemoteSupportDeviceInfo
    ''' <summary>
    ''' If InitVNCForm has not run yet, the size sync here does nothing, because
    ''' RefreshVNCSizeLoaction needs a live child form.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        MyBase.OnLoad(e)

        RefreshBorder()
        RefreshVNCSizeLoaction()


        AddHandler mApp.OnParentClosed, AddressOf OnParentClosed
        ' Resizing-state changes and this form's own moves share one handler, so both re-check
        ' visibility and re-pin the window.
        AddHandler Instance.OnIsResizingChanged, AddressOf parent_LocationChanged
        AddHandler LocationChanged, AddressOf parent_LocationChanged
        AddHandler mTab.Activated, AddressOf OnParentActivated
    End Sub
    Public Function CloseingAirMirror() As Boolean
        Return True
    End Function

    Private mDevice As AirDevice
    Public Sub InitVNCForm()
        mVNCForm = New frmVNC(mDevice, mTab, mApp)
        mVNCForm.Dock = DockStyle.Fill
        mVNCForm.ParentForm = Me
        ' A point 30,30 inside the main view area is converted to screen coordinates and passed
        ' through GetFrmLocation; parent_LocationChanged later compares against this value to
        ' detect real moves.
        Dim parentlocation As Point = Instance.GetFrmLocation(mApp.MainViewArea.PointToScreen(New Point(30, 30)))
        mVNCForm._ParentLocation = parentlocation
        ' Subscribed with AddHandler rather than Handles, so each call to InitVNCForm creates a
        ' new child and adds a new subscription.
        AddHandler mVNCForm.TipSent, AddressOf mVNCForm_OnTipSent
        pnlIsOut.Controls.Add(mVNCForm)
    End Sub

    Private Sub mVNCForm_OnTipSent(sender As Object, e As AirEventArgs(Of TipInfo))
        RaiseEvent TipSent(sender, e)
    End Sub
    Private Sub mVNCForm_OnFullScreen(sender As Object, e As System.EventArgs) Handles mVNCForm.OnFullScreen
        Try
            If mVNCForm Is Nothing OrElse mVNCForm.IsDisposed Then
                Return
            End If
            ' The border is hidden before going full screen, and the geometry is re-synced
            ' afterwards.
            Me.pnlBorder.Visible = False
            Trace.WriteLine("OnFullScreen")
            Instance.AirCommand_FullScreen()
            RefreshVNCSizeLoaction()
        Catch ex As Exception
            Trace.WriteLine(ex.StackTrace)
        End Try
    End Sub

    Private Sub mVNCForm_SizeChanged(sender As Object, e As System.EventArgs) Handles mVNCForm.SizeChanged
    End Sub

    Private Sub mVNCForm_ConnectSuccedChanged(sender As Object, e As System.EventArgs) Handles mVNCForm.ConnectStatusChanged
        ' Status 1 means connected and selects Success; any other value selects Loading, and both
        ' paths refresh geometry.
        If mVNCForm.ConnectStatus = 1 Then
            SwitchView(ViewStyle.Success)
        Else
            SwitchView(ViewStyle.Loading)
        End If
    End Sub

    Private Sub mVNCForm_OnDevcieConnected(sender As Object, e As System.EventArgs) Handles mVNCForm.OnDeviceConnected

    End Sub

    Private Sub mVNCForm_Close(sender As Object, e As System.Windows.Forms.FormClosedEventArgs)
        Try
            ' Shows the append-tab menu at the main view area's top-left corner, then removes the
            ' mirror; any exception is swallowed.
            mTab.AppendTabMenu.Show(mApp.MainViewArea.PointToScreen(New Point(0, 0)))
            Instance.RemoveFromMirror()
        Catch
        End Try
    End Sub

    Private Sub StartAnnotation(sender As Object, e As EventArgs)
        RaiseEvent OnStartAnnotation(sender, e)
    End Sub

    Private Sub EndAnnotation(sender As Object, e As EventArgs)
        RaiseEvent OnEndAnnotation(sender, e)
    End Sub

    Private Sub frmInlineVNC_SizeChanged(sender As Object, e As EventArgs)
    End Sub


    Private Sub SetMaxWidthHeight()
    End Sub
    Private Sub btnOut_Click(sender As Object, e As System.EventArgs)
        ' Collapses the second table row to zero percent and swaps the toggle image.
        tlpMain.RowStyles(1) = New RowStyle(SizeType.Percent, 0.0!)
        picIsOut.Image = My.Resources.Arrow
    End Sub


    Private Sub frmNC_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        Trace.WriteLine("frmNC_SizeChanged：" + Me.Size.ToString())
    End Sub
    Public Sub parent_LocationChanged(sender As Object, e As System.EventArgs)

        ' While the main view is resizing or inline view is disabled, the form is hidden and
        ' nothing else is updated; this handler does not show it again.
        If mApp.MainViewArea.IsResizing OrElse Not Instance.EnableInlineVNC() Then
            Me.Hide()
            Return
        End If

        Dim parentlocation As Point = Instance.GetFrmLocation(mApp.MainViewArea.PointToScreen(New Point(30, 30)))
        ' The child is re-laid out only when the computed anchor point actually moved, which
        ' avoids redundant SetWidthHeight calls on repeated events.
        If mVNCForm IsNot Nothing AndAlso Not mVNCForm.IsDisposed AndAlso parentlocation <> mVNCForm._ParentLocation Then
            mVNCForm._ParentLocation = parentlocation

            If Not mApp.MainViewArea.IsResizing Then
                Try
                    mVNCForm.SetWidthHeight(mVNCForm._ParentLocation, False)
                Catch ex As Exception
                    Trace.WriteLine(ex.StackTrace)
                End Try
            End If

        End If

        Dim mLocation As Point = mApp.MainViewArea.PointToScreen(New Point(0, 0))

        ' Snaps this form's top-left to the main view area's screen origin; the listeners are
        ' notified in either case.
        If Me.Left <> mLocation.X OrElse Me.Top <> mLocation.Y Then

            '获取远程小屏幕可用区
            Dim curScreen As Screen = Screen.FromPoint(Me.Location)
            Dim workingArea = curScreen.WorkingArea
            Me.Left = mLocation.X
            Me.Top = mLocation.Y
        End If
        RaiseEvent OnParentLocationChanged(sender, e)
    End Sub
    Private Sub OnWidthChanged(sender As Object, e As AirEventArgs(Of Integer))
        ForceSetWidthLayout(e)
    End Sub
    Private Sub ForceSetWidthLayout(e As AirEventArgs(Of Integer))
        Dim Width As Integer = e.Data
        ' Example: with a main view width of 1000, an Apple device or phone reporting 900 (at
        ' least 0.9 × 1000) triggers the splitter-moved path, while 899 forces that width instead.
        If (mDevice.IsApple OrElse mDevice.IsPhone) AndAlso Width >= 0.9 * mApp.MainViewArea.Width Then
            mApp.MainViewArea.onSpliterMoved(New Object, Nothing)
        Else
            mApp.MainViewArea.ForceSetWidthLayout(Width)
        End If
    End Sub
    Private Sub RefreshVNCSizeLoaction()
        If mVNCForm IsNot Nothing AndAlso Not mVNCForm.IsDisposed Then
            Dim mLocation As Point = mApp.MainViewArea.PointToScreen(New Point(0, 0))
            ' SwitchView is called below with refresh off, so it does not call back into this
            ' method. When nothing differs, only the splitter line front status is refreshed.
            If Me.Width <> mApp.MainViewArea.Width OrElse Me.Height <> mApp.MainViewArea.Height OrElse Me.Left <> mLocation.X OrElse Me.Top <> mLocation.Y Then
                Me.Left = mLocation.X
                Me.Top = mLocation.Y


                '获取远程小屏幕可用区
                Dim curScreen As Screen = Screen.FromPoint(Me.Location)
                Dim workingArea = curScreen.WorkingArea

                Me.Width = mApp.MainViewArea.Width
                Me.Height = mApp.MainViewArea.Height
                SwitchView(Me.mViewStyleNow, False)
            Else

                mApp.MainViewArea.RefreshSpliteLineAlwaysFrontStatus()
            End If
        End If

    End Sub
    Private Sub RefreshBorder()

        ' Without a split container each call flips the border's visibility, so the result depends
        ' on its state before the call; with one it is always hidden.
        If mTab.splitContainer Is Nothing Then
            If Me.pnlBorder.Visible = False Then
                Me.pnlBorder.Visible = True
            Else
                Me.pnlBorder.Visible = False
            End If
        Else
            Me.pnlBorder.Visible = False
        End If

    End Sub

    Public Sub RefreshButtonText(ByVal strText As String) Implements IAirMirrorHost.RefreshButtonText

    End Sub
    Public Sub btnClose_Click(sender As Object, e As System.EventArgs)
        RaiseEvent OnClose(Me, e)
    End Sub
    Private Sub IAirMirrorHost_OnCloseMe() Implements IAirMirrorHost.OnCloseMe
    End Sub

    Private Sub btnIn_Click(sender As Object, e As System.EventArgs)
        RaiseEvent Remove(Me, e)
    End Sub

    Private Sub SwitchView(ByVal view As ViewStyle)
        SwitchView(view, True)
    End Sub
    ''' <summary>
    ''' The style is stored before any refresh so RefreshVNCSizeLoaction can replay it; passing
    ''' False prevents re-entry from that method.
    ''' </summary>
    Private Sub SwitchView(ByVal view As ViewStyle, ByVal blnRefresh As Boolean)
        mViewStyleNow = view
        Select Case view
            Case ViewStyle.Loading

            Case ViewStyle.Success

        End Select
        If blnRefresh Then
            RefreshVNCSizeLoaction()
        End If
    End Sub

    Private Enum ViewStyle
        Loading
        Success
    End Enum

    Public Sub OnParentClosed(ByVal sender As Object, ByVal args As EventArgs)
        ' The disposed check keeps a second parent-closed notification from closing the form
        ' again; OnClose is raised only after Close returns.
        If Me.IsDisposed Then
            Return
        End If

        Me.Close()

        RaiseEvent OnClose(Me, args)
    End Sub

    Private Sub OnSocketCallback(sender As Object, e As AirEventArgs)

    End Sub
    ''' <summary>
    ''' Device info shown maps to the Success style, and hidden maps to Loading.
    ''' </summary>
    Public Sub ShowDeviceInfo(sender As Object, e As EventArgs)
        SwitchView(ViewStyle.Success)
    End Sub
    Public Sub HideDeviceInfo(sender As Object, e As EventArgs)
        SwitchView(ViewStyle.Loading)
    End Sub
    Public Sub OnRetry(sender As Object, e As EventArgs)
        RaiseEvent Retry(Me, e)
    End Sub

    Public Sub OnParentActivated(sender As Object, e As EventArgs)
        ' Keeps the device-info control above other windows whenever the tab control is activated,
        ' provided it exists and is not disposed.
        If deviceInfo IsNot Nothing AndAlso Not deviceInfo.IsDisposed Then
            deviceInfo.BringToFront()
        End If
    End Sub

    Private Sub pnlBorder_Resize(sender As Object, e As EventArgs) Handles pnlBorder.Resize
        If mApp Is Nothing Then
            Return
        End If
        ' Example: with a main view of 800x600, an 800x600 panel within the maximum size gets the
        ' default cursor, while an 801-wide panel gets the resize cursor.
        If pnlBorder.Width > Me.MaximumSize.Width OrElse pnlBorder.Height > Me.MaximumSize.Height OrElse pnlBorder.Width <> mApp.MainViewArea.Width OrElse pnlBorder.Height <> mApp.MainViewArea.Height Then
            Instance.ChangeCursor(pnlBorder, "resize")
        Else
            Instance.ChangeCursor(pnlBorder, "")
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        Try
            Select Case m.Msg
                ' For message 163 the footers switch the splitter when this form is visible; the
                ' result is set to zero and base processing is skipped. If that branch throws, the
                ' exception is swallowed and the message falls through to the base handler.
                Case 163
                    If Me.Visible Then
                        mApp.Footers.SwitchSpliterMoved()
                    End If
                    m.Result = New IntPtr(0)
                    Exit Sub
            End Select
        Catch
        End Try
        MyBase.WndProc(m)
    End Sub
End Class
