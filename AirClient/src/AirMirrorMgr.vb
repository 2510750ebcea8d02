''' <summary>The program's mirroring windows.</summary>
Public Class AirMirrorMgr

    ''' <summary>Whether a mirroring window, full screen or in its host, has the focus.</summary>
    Public Shared Function IsTargetInFocus() As Boolean
        Dim frm As Form = Form.ActiveForm
        Return TypeOf frm Is frmFullScreenAirMirrorControl OrElse (frm IsNot Nothing AndAlso TypeOf frm.ActiveControl Is frmVNC)
    End Function
End Class
