''' <summary>
''' The batch list's members that frmPhoneCall calls: the numbers that got through, a fresh run and the row marks.
''' </summary>
Partial Class ucBatchCall

    Private mSuccessNumber As New Dictionary(Of String, Boolean)

    Public ReadOnly Property SuccessNumber As Dictionary(Of String, Boolean)
        Get
            Return mSuccessNumber
        End Get
    End Property

    Public Sub Reset()
        mSuccessNumber.Clear()
        Me.ClearRowStatus()
    End Sub

    ''' <summary>The row being dialled (index -1: the run has ended).</summary>
    Public Sub SetGreenIndex(index As Integer, lngID As Long)
        If Me.InvokeRequired Then
            Me.Invoke(Sub() Me.SetGreenIndex(index, lngID))
            Return
        End If
        If index < 0 Then
            Me.Finish()
            Return
        End If
        Me.SetRowID(index, lngID)
        Me.SetRowStatus(lngID, DialState.Calling, Nothing)
    End Sub

    Public Sub SetRedIndex(index As Integer, lngID As Long)
        If Me.InvokeRequired Then
            Me.Invoke(Sub() Me.SetRedIndex(index, lngID))
            Return
        End If
        Me.SetRowStatus(lngID, DialState.Failed, Nothing)
    End Sub

End Class
