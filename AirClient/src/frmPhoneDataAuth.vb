''' <summary>
''' Tells why a module cannot read the phone's data: the phone has not allowed it, or its app must
''' be updated first.
''' </summary>
Public Class frmPhoneDataAuth

    Public Enum AuthType
        Permission
        UpgradeRequired
    End Enum

    Private mDev As AirDevice
    Private mType As AuthType

    Public Property Moudle As ModuleType

    ''' <summary>
    ''' The application is taken as the other module pages take it; the text needs only the phone.
    ''' </summary>
    Public Sub New(ByVal app As IApplication, ByVal dev As AirDevice)
        InitializeComponent()
        mDev = dev
    End Sub

    Public Property Type As AuthType
        Get
            Return mType
        End Get
        Set(value As AuthType)
            mType = value
            Dim strName As String = If(mDev Is Nothing, "the phone", mDev.Name)
            If value = AuthType.Permission Then
                lblHint.Text = String.Format("Allow {0} access on {1}, then try again.", Me.Moudle, strName)
            Else
                lblHint.Text = String.Format("Update the app on {0} to use {1}.", strName, Me.Moudle)
            End If
        End Set
    End Property

End Class
