''' <summary>
''' Asks the user to go on (OK) or stop (Cancel); the caller reads DialogResult.
''' </summary>
Public Class frmConfirmation

    ''' <summary>
    ''' Puts the buttons' texts in the program's language.
    ''' </summary>
    Public Sub InitControls()
        btnOK.Text = quameVik.CoreFoundation.ApplicationGui.GetLanauageResource("OK")
        btnCancel.Text = quameVik.CoreFoundation.ApplicationGui.GetLanauageResource("Cancel")
    End Sub

End Class
