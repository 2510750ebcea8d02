Partial Public Class frmAirTabControl

    ''' <summary>The phone's input method in this window, made once and then brought to the front.</summary>
    Private Sub OpenAirIme()
        If mAirIme Is Nothing Then
            mAirIme = New ucAirIme(mDev) With {.Dock = DockStyle.Fill}
            AddHandler mAirIme.OnClose, AddressOf mAirIMEVNC_Close
            Me.pnlMain.Controls.Add(mAirIme)
            mAirIme.StartAirIme()
        End If
        mAirIme.BringToFront()
        AddButtonType(AirTabControlButtonType.AirIME)
        SelectButtonType(AirTabControlButtonType.AirIME)
    End Sub

    ''' <summary>The dial pad in this window, with the number to call added when one is given.</summary>
    Private Sub OpenPhoneCall(strPhone As String)
        If mPhoneCall Is Nothing Then
            mPhoneCall = New frmPhoneCall(mApp, mDev) With {.TopLevel = False, .Dock = DockStyle.Fill}
            Me.pnlPhoneCall.Controls.Add(mPhoneCall)
            mPhoneCall.Show()
        End If
        mPhoneCall.BringToFront()
        If Not String.IsNullOrEmpty(strPhone) Then mPhoneCall.AddExternalPhoneNumber(strPhone)
    End Sub
End Class
