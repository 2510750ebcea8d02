''' <summary>
''' Which empty-state guide a floating list shows when it has nothing.
''' </summary>
Public Enum FloatingEmptyGuideStyle
    NoNotification
    NoMyDevice
    NoNearbyDevice
    NoFriend
End Enum
