Imports BrightIdeasSoftware

''' <summary>
''' The nearby devices of the home page (frmAirMirrorHome, ViewStyle.Nearby), as a device list view:
''' the devices AirNearbyDevices finds are added and removed as it reports them.
''' </summary>
Public Class frmNearbyDeviceListview
    Inherits frmDeviceListViewBase

    Private WithEvents mFindNebourDevices As New AirNearbyDevices
    Private lvwDevices As ObjectListView

    Sub New(user As AirUser)
        MyBase.New(user)
    End Sub

    Protected Overrides Sub InitControls()
        MyBase.InitControls()
        lvwDevices = CreateListView(New ImageList, New ImageList)
        lvwDevices.Columns.Add(New OLVColumn With {.Text = Lang.IM_TITLE, .Width = pnlContainer.Width})
        pnlContainer.Controls.Add(lvwDevices)
        mFindNebourDevices.Start()
    End Sub

    Protected Overrides Sub BeforeFormClose(ByRef pblnCancelClose As Boolean)
        MyBase.BeforeFormClose(pblnCancelClose)
        mFindNebourDevices.Stop()
    End Sub

    Private Sub mFindNebourDevices_AirNearbyDeviceChangedEvent(sender As Object, e As AirNearbyDevicesChangedEventArgs) Handles mFindNebourDevices.AirNearbyDeviceChangedEvent
        If IsDisposed Then Return
        BeginInvoke(New Action(Sub()
                                   If e.Type = AirNearbyDevicesChangedEventType.Add Then
                                       AddListViewItem(lvwDevices, New List(Of ListViewItem) From {CreateListViewItem(e.Device)})
                                   Else
                                       lvwDevices.Items.RemoveByKey(e.Device.SerialNumber)
                                   End If
                               End Sub))
    End Sub
End Class
