''' <summary>
''' Kinds of row a contact list shows: device, contact, group, email, empty-state, USB or SOS
''' entries.
''' </summary>
Public Enum ContactRowType
    Device
    Contact
    Group
    SendByEmail
    NoDevice
    NoFriend
    HomePage
    Nearby
    Friends
    SystemNotification
    NoNearbyDevice
    USB
    SOS
End Enum
