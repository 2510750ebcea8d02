''' <summary>
''' The spelling suggestion of the text box's menu (tbRichTextBoxMenu): it shows the word at the caret
''' (strLeft + strRightAdd) for the user to correct; strTarget is the word that takes its place.
''' </summary>
Public Class dlgSpellCheckSuggestWord
    Inherits Form

    Public strLeft As String = ""
    Public strRightAdd As String = ""
    Public strTarget As String = ""
    Public intLeftSpacePos As Integer
    Public intRightSpacePos As Integer
    Public intCurWordStart As Integer
    Public intCurWordLength As Integer

    Private WithEvents txtWord As New TextBox() With {.Dock = DockStyle.Top}
    Private WithEvents btnOK As New Button() With {.Text = "OK", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(240, 56)
        Me.Controls.Add(txtWord)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
    End Sub

    Private Sub dlgSpellCheckSuggestWord_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtWord.Text = strLeft & strRightAdd
        strTarget = txtWord.Text
    End Sub

    Private Sub txtWord_TextChanged(sender As Object, e As EventArgs) Handles txtWord.TextChanged
        strTarget = txtWord.Text
    End Sub
End Class
