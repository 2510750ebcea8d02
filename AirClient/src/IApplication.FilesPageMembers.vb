''' <summary>
''' The members of IApplication that the files page reads.
''' </summary>
Partial Public Interface IApplication
    ''' <summary>The side panels of the open pages, the main window's style and the phones' licences.</summary>
    ReadOnly Property DeviceControlList As AirDeviceControlList
    ReadOnly Property Style As ApplicationStyle
    ReadOnly Property DeviceLicenseList As DeviceLicenseList
    ''' <summary>What the account may do on its phones.</summary>
    ReadOnly Property DeviceAuth As DeviceAuth
End Interface
