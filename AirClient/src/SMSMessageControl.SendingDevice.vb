Partial Public Class SMSMessageControl

    ''' <summary>The conversation's phone: it sends the messages (Mgr.SendSMS).</summary>
    Private ReadOnly Property Mgr As AirDevice
        Get
            Return Me.Device
        End Get
    End Property
End Class
