''' <summary>
''' The further actions of a message pop-up: btnMore opens and closes the group of action
''' buttons, and choosing an action closes the menu.
''' </summary>
Public Class frmMoreAction

    Private Sub btnMore_Click(sender As Object, e As EventArgs) Handles btnMore.Click
        GroupBox1.Visible = Not GroupBox1.Visible
    End Sub

    Private Sub btn2Action_Click(sender As Object, e As EventArgs) Handles btn2Action2.Click, btn2Action3.Click, btn2Action4.Click, btn2Action5.Click
        Me.Hide()
    End Sub

End Class
