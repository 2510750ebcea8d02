''' <summary>
''' The panel of the remote-support window about the phone being supported.
''' </summary>
Public Class ucRemoteSupportDeviceInfo
End Class
