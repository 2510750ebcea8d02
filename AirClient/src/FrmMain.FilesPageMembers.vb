''' <summary>
''' The members of IApplication that the files page reads.
''' </summary>
Partial Class FrmMain
    Private ReadOnly mDeviceControlList As New AirDeviceControlList
    Private ReadOnly mStyle As New ApplicationStyle
    Private ReadOnly mDeviceLicenseList As New DeviceLicenseList
    Private ReadOnly mDeviceAuth As New DeviceAuth

    Public ReadOnly Property DeviceControlList As AirDeviceControlList Implements IApplication.DeviceControlList
        Get
            Return mDeviceControlList
        End Get
    End Property

    Public ReadOnly Property Style As ApplicationStyle Implements IApplication.Style
        Get
            Return mStyle
        End Get
    End Property

    Public ReadOnly Property DeviceLicenseList As DeviceLicenseList Implements IApplication.DeviceLicenseList
        Get
            Return mDeviceLicenseList
        End Get
    End Property

    ''' <summary>A free account has no rights beyond its own (not Mode.All).</summary>
    Public ReadOnly Property DeviceAuth As DeviceAuth Implements IApplication.DeviceAuth
        Get
            Return mDeviceAuth
        End Get
    End Property
End Class
