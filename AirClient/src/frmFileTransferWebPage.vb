' Adds a view-state enumeration to the partial form class, importing the Helper namespace only
' when neither debug constant is set to a nonzero value.
#If DEBUG_MARUI = 0 AndAlso DEBUG_LOCALHOST = 0 Then
Imports AirClient.Helper
#End If
Imports System.Web.HttpUtility
Imports AirDroidCloudWebService
Imports quameVik.Android
Imports quameVik.Device
Imports quameVik.Device.Screen

Partial Public Class frmFileTransferWebPage
    Inherits frmAirBase

#Region "Enum"
    ''' <summary>
    ''' Members take implicit integer values from zero in declaration order, so inserting or
    ''' reordering members shifts any stored or compared numbers.
    ''' </summary>
    Enum ViewStyle
        MoreDevicesInit
        MoreDevices
        SingleDevice
        NoDevice
        NoFriend
        SingleLoading
        MultipleLoading
        NotVerified
        SendbyEmail
        Update
        HomePage
        Nearby
        Friends
        SystemNotification
    End Enum

#End Region

End Class
