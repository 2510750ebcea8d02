''' <summary>
''' The page a module shows when the app on the phone must be updated first.
''' </summary>
Public Class frmMsgCenterDeviceUpdate
End Class
