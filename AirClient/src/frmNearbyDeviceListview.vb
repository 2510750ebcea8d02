Imports BrightIdeasSoftware

''' <summary>
''' The nearby devices of the home page (frmAirMirrorHome, ViewStyle.Nearby), as a device list view:
''' the devices AirNearbyDevices finds are added and removed as it reports them.
''' </summary>
Public Class frmNearbyDeviceListview
    Inherits frmDeviceListViewBase

    ''' <summary>
    ''' The nearby search that feeds this list: it is started in InitControls, stopped on close, and
    ''' its change and error events add or remove rows and show the Bonjour state.
    ''' </summary>
    Private WithEvents mFindNebourDevices As New AirNearbyDevices
    Private lvwDevices As ObjectListView
    Private mFailStartBonjour As frmNeighborInfo 'Nearby-初始化服务失败

    Sub New(user As AirUser)
        MyBase.New(user)
    End Sub

    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        lblTitle.Text = "Nearby"
        lvwDevices = CreateListView(New ImageList, New ImageList)
        lvwDevices.Columns.Add(New OLVColumn With {.Text = Lang.IM_TITLE, .Width = pnlContainer.Width})
        pnlContainer.Controls.Add(lvwDevices)
        ' The search starts only once lvwDevices is in pnlContainer, because the change handler
        ' adds rows to it and removes rows from it.
        mFindNebourDevices.Start()
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
        mFindNebourDevices.Stop()
    End Sub

    ''' <summary>Searches again at once; the loading sign stays until the search has answered.</summary>
    Protected Overrides Sub OnRefresh()
        ShowLoading()
        ' The search runs on a background thread so the window stays responsive. HideLoading is
        ' sent back to the window's thread with BeginInvoke.
        Call New Threading.Thread(Sub()
                                      mFindNebourDevices.Search()
                                      BeginInvoke(New Action(AddressOf HideLoading))
                                  End Sub) With {.IsBackground = True}.Start()
    End Sub

    Private Sub mFindNebourDevices_AirNearbyDeviceChangedEvent(sender As Object, e As AirNearbyDevicesChangedEventArgs) Handles mFindNebourDevices.AirNearbyDeviceChangedEvent
        ' The events can arrive after the window is gone, and BeginInvoke cannot run on a disposed
        ' form.
        If IsDisposed Then Return
        BeginInvoke(New Action(Sub()
                                   If e.Type = AirNearbyDevicesChangedEventType.Add Then
                                       AddListViewItem(lvwDevices, New List(Of ListViewItem) From {CreateListViewItem(e.Device)})
                                       ' Finding any device hides the Bonjour state, if it was
                                       ' shown.
                                       mFailStartBonjour?.Hide()
                                   Else
                                       ' The row is found by the device's SerialNumber as its key.
                                       ' If no row has that key, nothing is removed.
                                       lvwDevices.Items.RemoveByKey(e.Device.SerialNumber)
                                   End If
                               End Sub))
    End Sub

    ''' <summary>
    ''' A search that fails shows the Bonjour state over the list until a device is found.
    ''' </summary>
    Private Sub mFindNebourDevices_AirNearbyDeviceErrorEvent(sender As Object, e As AirNearbyDevicesErrorEventArgs) Handles mFindNebourDevices.AirNearbyDeviceErrorEvent
        If IsDisposed Then Return
        BeginInvoke(New Action(Sub()
                                   If mFailStartBonjour Is Nothing Then
                                       ' The page is made on the first error and reused after
                                       ' that, so its kind is fixed then: NoExistBonjourSetup
                                       ' gives BonjourNotInstalled, and any other error gives
                                       ' FailedToStartBonjour.
                                       mFailStartBonjour = New frmNeighborInfo(If(e.Type = AirNearbyDevicesErrorEventType.NoExistBonjourSetup, NeighborInfoType.BonjourNotInstalled, NeighborInfoType.FailedToStartBonjour), False) With {.TopLevel = False, .FormBorderStyle = FormBorderStyle.None, .Dock = DockStyle.Fill}
                                       pnlContainer.Controls.Add(mFailStartBonjour)
                                   End If
                                   mFailStartBonjour.Show()
                                   ' This lays the Bonjour state over the list, which shares
                                   ' pnlContainer with it.
                                   mFailStartBonjour.BringToFront()
                               End Sub))
    End Sub
End Class
