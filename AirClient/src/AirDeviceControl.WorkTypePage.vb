''' <summary>
''' The side panel of a page that works on one kind of a phone's data, under the account's licence.
''' </summary>
Partial Public Class AirDeviceControl
    Private mLicense As Object
    Private mWorkType As DeviceWorkType

    Sub New(license As Object, workType As DeviceWorkType)
        InitNew(Nothing, "", False)
        mLicense = license
        mWorkType = workType
    End Sub

    ''' <summary>The phone chosen in the panel.</summary>
    Public ReadOnly Property DeviceInfo As AirDevice
        Get
            Return GetSelectedDevice()
        End Get
    End Property

    ''' <summary>Whether the panel shows the records of all phones rather than one.</summary>
    Public Property IsAllRecords As Boolean

    ''' <summary>Selects the first phone, if there is one.</summary>
    Public Sub OpenDevices()
        SelectDevice(0)
    End Sub
End Class
