''' <summary>
''' Keeps lists of device IDs by outcome plus a stored state, though no member shown reads or writes
''' them.
''' </summary>
Public Class ContactStateMgr

    Private mLoadingDevices As List(Of String)
    Private mSuccessDevices As List(Of String)
    Private mEmptyDevices As List(Of String)
    Private mFailedDevices As List(Of String)

    Private mState As ContactState
    Public ReadOnly Property State As ContactState
        Get
            ' State consults neither mState nor the lists, so every read yields Failed.
            Dim curState As ContactState = ContactState.Failed

            Return curState
        End Get
    End Property

    Public Sub SetDeviceState(strDeviceID As String, state As ContactState)

    End Sub

    Public Function IsSuccess(strDeviceID As String) As Boolean
        ' Any device ID, including Nothing, counts as a success.
        Return True
    End Function

End Class
