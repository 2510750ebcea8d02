''' <summary>
''' Floating window content: own devices, nearby devices, friends or notifications.
''' </summary>
Public Enum frmFloatingFormViewStyle
    Device
    Nearby
    Friends
    Notification
End Enum
