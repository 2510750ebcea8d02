''' <summary>
''' The nearby devices of the home page (frmAirMirrorHome, ViewStyle.Nearby), as a device list view.
''' </summary>
Friend Class frmNearbyDeviceListview
    Inherits frmDeviceListViewBase
End Class
