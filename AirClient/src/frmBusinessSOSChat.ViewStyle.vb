' Declares ViewStyle, nested in the partial frmBusinessSOSChat form, listing the view states that
' form can take.
Imports AirClient.Threading
Imports System.Web
Imports quameVik.Android

Partial Public Class frmBusinessSOSChat
    Inherits AirClient.frmAirBase

    ''' <summary>
    ''' No values are assigned, so members number from zero in listed order, and reordering changes
    ''' their values.
    ''' </summary>
    Public Enum ViewStyle
        ''' <summary>
        ''' 开始连接设备
        ''' </summary>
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

End Class
