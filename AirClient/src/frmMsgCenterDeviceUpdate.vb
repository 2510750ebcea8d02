''' <summary>
''' The page a module shows when the app on the phone must be updated first. The pages only declare
''' it; nothing creates it yet.
''' </summary>
Public Class frmMsgCenterDeviceUpdate
    Inherits Form
End Class
