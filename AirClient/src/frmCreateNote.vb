''' <summary>
''' Writes a note on a contact: OK keeps the text as the contact's note.
''' </summary>
Public Class frmCreateNote

    Public Property Contact As Contact

    ''' <summary>The note window that is open, else a new one.</summary>
    Public Shared Function FindOpen() As frmCreateNote
        Return If(Application.OpenForms.OfType(Of frmCreateNote)().FirstOrDefault(), New frmCreateNote())
    End Function

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.Contact.Note = Me.txtNote.Text
        Me.Close()
    End Sub
End Class
