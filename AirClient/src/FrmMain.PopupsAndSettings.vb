Partial Public Class FrmMain
    Implements IApplicationPresentation

    ''' <summary>3 while a mirrored phone fills the screen: a pop-up then shows as text on lblFullScreen.</summary>
    Public intStatus As Integer
    Friend ReadOnly lblFullScreen As New tbLabel()

    ''' <summary>
    ''' A ringing or missed call pops up its window (frmMsgBase.ShowForm); a kick-out shows frmKnockOut (OnSocketCallBack).
    ''' </summary>
    Private Sub SetHooks()
        frmMsgBase.mAirSocket = Socket
        AddHandler Socket.OnCallBack, AddressOf frmMsgBase.ShowForm
    End Sub

    Private Sub ShowSettings()
        frmSettings.ShowSettings(Me)
    End Sub
End Class
