' Tracks one on-screen message state per device, keyed by the serial number of the device's
' Android or iPhone side. The ShowMessageDevice overloads all funnel into the four-argument
' version. That version records a new MessageInfo and passes it to ShowMessage. HideMessageDevice
' records an entry marked hidden and passes it to HideMessage. RefreshMessageDevice replays
' whatever was last recorded for the device.
Imports quameVik.Android

Partial Public Class MessageControl
    ''' <summary>
    ''' Holds at most one entry per serial number, and each show or hide replaces it.
    ''' </summary>
    Private mDicMessageInfo As Dictionary(Of String, MessageInfo)

    Public Delegate Sub ShowMessageHandler(ByVal sender As Object, ByVal e As MessageInfo)
    Public Delegate Sub HideMessageHandler(ByVal sender As Object, ByVal e As MessageInfo)

    Public Sub New()
        mDicMessageInfo = New Dictionary(Of String, MessageInfo)
    End Sub

    Public Sub RefreshMessageDevice(ByVal dev As AirDevice)
        Dim strSn As String
        If dev.IsAndroid Then
            strSn = dev.Airdroid.SerialNumber
        Else
            strSn = dev.AirIphone.SerialNumber
        End If

        ' Only devices that have had a show or hide are replayed. An entry recorded by a hide,
        ' with mIsShow False, still goes to ShowMessage.
        If (mDicMessageInfo.ContainsKey(strSn)) Then
            ShowMessage(mDicMessageInfo(strSn))
        End If
    End Sub

    Public Sub ShowMessageDevice(ByVal dev As AirDevice, ByVal strMessage As String)
        ' Defaults to no loading indicator and zero seconds.
        Call ShowMessageDevice(dev, strMessage, False, 0)
    End Sub

    Public Sub ShowMessageDevice(ByVal dev As AirDevice, ByVal strMessage As String, ByVal blnLoading As Boolean)
        Call ShowMessageDevice(dev, strMessage, blnLoading, 0)
    End Sub

    Public Sub ShowMessageDevice(ByVal dev As AirDevice, ByVal strMessage As String, ByVal blnLoading As Boolean, ByVal inSecond As Integer)
        Dim strSn As String
        If dev.IsAndroid Then
            strSn = dev.Airdroid.SerialNumber
        Else
            strSn = dev.AirIphone.SerialNumber
        End If

        Dim msgInfo As New MessageInfo
        msgInfo.mIsShow = True
        msgInfo.mMessage = strMessage
        msgInfo.mLoading = blnLoading
        msgInfo.mSecond = inSecond
        ' Assigning through the indexer adds the key or overwrites the previous message.
        mDicMessageInfo(strSn) = msgInfo
        Call ShowMessage(msgInfo)
    End Sub

    Public Sub HideMessageDevice(ByVal dev As AirDevice)
        Dim strSn As String
        If dev.IsAndroid Then
            strSn = dev.Airdroid.SerialNumber
        Else
            strSn = dev.AirIphone.SerialNumber
        End If

        Dim msgInfo As New MessageInfo
        msgInfo.mIsShow = False
        ' Keeps the key with a hidden entry rather than removing it, so a later refresh still
        ' finds it.
        mDicMessageInfo(strSn) = msgInfo
        Call HideMessage(msgInfo)
    End Sub

    Public Event ShowMessageEvent As ShowMessageHandler
    Public Event HideMessageEvent As HideMessageHandler

    Private Sub ShowMessage(ByVal messInfo As MessageInfo)
    End Sub

    Private Sub mTimerShowHide_Tick(sender As Object, e As EventArgs)
    End Sub

    Private Sub HideMessage(ByVal messInfo As MessageInfo)
    End Sub

End Class

Public Class MessageInfo
    Public mMessage As String
    Public mLoading As Boolean
    Public mSecond As Integer
    Public mIsShow As Boolean
End Class
