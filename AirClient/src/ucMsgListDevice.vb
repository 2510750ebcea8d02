Imports quameVik.Android

''' <summary>
''' One phone in a page's device list; it shows the phone's name.
''' </summary>
Public Class ucMsgListDevice

    Private mDevice As AirDevice

    Public Property Device As AirDevice
        Get
            Return mDevice
        End Get
        Set(value As AirDevice)
            mDevice = value
            lblName.Text = If(value Is Nothing, String.Empty, value.Name)
        End Set
    End Property

End Class
