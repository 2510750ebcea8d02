' Declares the view states the home form can switch between, and a panel type that skips painting
' its own background.
Imports System.Drawing.Imaging
Imports AirClient.quameVikMirror.Util
Imports Helper
Imports Helper.Util
Imports quameVik.Android

Partial Public Class frmAirMirrorHome
    Inherits frmAirBase

#Region "6"
    ''' <summary>
    ''' Members take implicit values from zero in declaration order, so inserting or reordering them
    ''' changes any stored or compared numeric value.
    ''' </summary>
    Public Enum ViewStyle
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
        USB
        Friends
        SystemNotification
        NotSupportDevice
        SOS
    End Enum
#End Region
End Class

Public Class TransparentPanel
    Inherits Panel

#Region "SetStyle"
    ''' <summary>
    ''' The empty override never calls the base method, so the panel's background colour or image is
    ''' never painted.
    ''' </summary>
    Protected Overloads Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
    End Sub
#End Region
End Class
