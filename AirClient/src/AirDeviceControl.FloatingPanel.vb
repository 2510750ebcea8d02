''' <summary>
''' The side panel as the floating panel of the account's phones reads it.
''' </summary>
Partial Public Class AirDeviceControl

    ''' <summary>The cloud page the panel opens on "go unlock"; none is opened here.</summary>
    Public Property CloudPage As Object

    ''' <summary>A paid (premium) account: the account server answers unpaid, so never.</summary>
    Public ReadOnly Property IsPremiumUser As Boolean
        Get
            Return False
        End Get
    End Property
End Class
