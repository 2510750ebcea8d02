Imports quameVik.Android

''' <summary>
''' The members of the call page that frmPhoneCall.vb calls: the plain-phone mode and the record of dialled numbers.
''' </summary>
Partial Class frmPhoneCall

    ''' <summary>True when calls go without the phone's agent app; this client always dials through it.</summary>
    Private mPhoneSimple As Boolean

    Private Sub CallOutByNonAgent(strPhoneNumber As String)
        Me.mDev.CurrentConnection.SendCommand(New CommandCall(strPhoneNumber, Nothing))
    End Sub

    Private Sub AddNumberToRecord(strPhoneNumber As String)
        Me.ucHistory.AddPhoneNumber(strPhoneNumber)
    End Sub

End Class
