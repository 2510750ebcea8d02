''' <summary>
''' The member of the number box that frmPhoneCall calls when numbers come back from the import.
''' </summary>
Partial Class ucDialHistory

    Public Sub ImportNumber()
        Me.AddPhoneNumber(Me.PhoneNumber)
    End Sub

End Class
