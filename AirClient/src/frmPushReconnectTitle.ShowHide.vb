Partial Public Class frmPushReconnectTitle
    ''' <summary>
    ''' After LoadContent sets TopLevel to False, this opens no separate window.
    ''' </summary>
    Public Sub ShowPushTitle()
        Me.Show()
    End Sub

    ''' <summary>
    ''' Hides without closing, so ShowPushTitle can show it again.
    ''' </summary>
    Public Sub HidePushTitle()
        Me.Hide()
    End Sub
End Class
