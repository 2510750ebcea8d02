''' <summary>
''' Opens a form for a job on a contact.
''' </summary>
Public Module Lanuchers

    ''' <summary>Shows frm with the contact; Create starts an empty note.</summary>
    Public Sub Launch(frm As frmCreateNote, mode As LanchMode, contact As Contact)
        frm.Contact = contact
        frm.txtNote.Text = ""
        frm.Show()
        frm.Activate()
    End Sub
End Module

Public Enum LanchMode
    Create
End Enum
