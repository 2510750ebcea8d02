' Adds to the frmAndroidSMS partial class a private enumeration of eighteen named states, numbered
' 0 through 17, that only code inside this form can use.
Imports quameVik.Android
Imports Helper
Imports System.Web
Imports AirClient.Properties
Imports CefSharp
Imports AirDroid_CefSharp.WinForms
Imports AirClient.GetNotesParams
Imports AirClient.MonkeyCore
Imports System.Runtime.CompilerServices

Partial Public Class frmAndroidSMS
    Inherits frmAirBase

#Region "ViewStyle"

    Private Enum ViewStyle
        ''' <summary>
        ''' None is 0, so it is the value any ViewStyle field or variable holds before it is
        ''' assigned.
        ''' </summary>
        None = 0
        NoDevice = 1
        SelectedDevice = 2
        Loading = 3
        SearchLoading = 4
        LoadingFailure = 5
        NoRow = 6
        NoSelectedRow = 7
        SearchNoSelectedRow = 8
        SelectedGroupRow = 9
        SearchSelectedRow = 10
        SelectedRow = 11
        DeviceUpdate = 12
        NotSupportedDevice = 13
        NoPermission = 14
        PartlyNoPermission = 15
        NoRemotePermission = 16
        PartlyNoRemotePermission = 17
    End Enum

#End Region

End Class
