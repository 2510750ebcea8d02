''' <summary>
''' Forwards a btnSendMail click to subscribers as the SendMail event, passing this instance and the
''' click's arguments.
''' </summary>
Public Class frmNoFriend

    Public Event SendMail As System.EventHandler

    Protected Overrides Sub SetInterface()

    End Sub


    Private Sub btnSendMail_Click(sender As Object, e As EventArgs) Handles btnSendMail.Click
        RaiseEvent SendMail(Me, e)
    End Sub

End Class
