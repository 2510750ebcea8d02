''' <summary>
''' The home page's list and views: the account's phones and the page's entries on the left, the
''' chosen view in the content area (pnlLeft), its held pages made on first use.
''' </summary>
Partial Public Class frmAirMirrorHome

    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        mDeviceControl = New AirDeviceControl(CurrentUser, "", True, True, True, True) With {.Dock = DockStyle.Fill}
        pnlDevices.Controls.Add(mDeviceControl)
        mDeviceControl.BringToFront()
        AddHandler mDeviceControl.OnDeviceChange, AddressOf OnDeviceSelectionChange
        mAd = New ucAdvertisement(ComService.Instance.quameVik_Advertisements) With {.Dock = DockStyle.Fill}
        pnlAdvertisement.Controls.Add(mAd)
        ' Without ads (the ad service gives none) the strip is not shown.
        pnlAdvertisement.Visible = ComService.Instance.quameVik_Advertisements.Count > 0
        mDeviceControl.GoToHomePage()
    End Sub

    ''' <summary>The phone chosen in the main window is chosen in the list too.</summary>
    Public Overrides Sub SelecteDevice(device As AirDevice)
        MyBase.SelecteDevice(device)
        mDeviceControl?.SelectDevice(device)
    End Sub

    Private Sub OnDeviceSelectionChange(sender As Object, e As AirEventArgs)
        If e.Device IsNot Nothing Then
            mDev = e.Device
            SwitchView(ViewStyle.SingleDevice)
        Else
            SwitchView(CType([Enum].Parse(GetType(ViewStyle), e.Value), ViewStyle))
        End If
    End Sub

    ''' <summary>Shows one view in the content area and hides the others.</summary>
    Public Sub SwitchView(view As ViewStyle)
        If view = ViewStyle.SingleDevice AndAlso mDev Is Nothing Then view = ViewStyle.NoDevice
        mCurrentView = view
        Dim page As Form = Nothing
        Select Case view
            Case ViewStyle.HomePage
                If mHomePage Is Nothing Then mHomePage = New frmHomepage(mApplication)
                page = mHomePage
            Case ViewStyle.SendbyEmail
                If mSend Is Nothing Then mSend = New frmSendFileByEmail(mApplication, Me)
                page = mSend
            Case ViewStyle.Nearby
                If mNearby Is Nothing Then mNearby = New frmNearbyDeviceListview(CurrentUser)
                page = mNearby
            Case ViewStyle.Friends
                If mFriends Is Nothing Then mFriends = New frmFriends(CurrentUser, True, False, True)
                page = mFriends
            Case ViewStyle.SystemNotification
                If mSystemNotification Is Nothing OrElse mSystemNotification.IsDisposed Then mSystemNotification = New frmSystemNotify()
                page = mSystemNotification
            Case ViewStyle.USB
                GotoUSB(mDev)
                page = mUSB
        End Select
        pnlDatagridview.Visible = view = ViewStyle.SingleDevice OrElse view = ViewStyle.MoreDevices
        UcGuidanceBindingDeviceFile.Visible = view = ViewStyle.NoDevice
        For Each frm As Form In pnlLeft.Controls.OfType(Of Form)().ToList()
            frm.Visible = frm Is page
        Next
        If page Is Nothing Then Return
        If page.Parent IsNot pnlLeft Then
            page.TopLevel = False
            page.FormBorderStyle = FormBorderStyle.None
            page.Dock = DockStyle.Fill
            pnlLeft.Controls.Add(page)
        End If
        page.Show()
        page.BringToFront()
    End Sub
End Class
