Public Class Utils

    ''' <summary>
    ''' Closes every open form, the last opened first, so each runs its closing handlers before
    ''' the program exits.
    ''' </summary>
    Public Shared Sub FClose()
        Dim forms As Form() = Application.OpenForms.Cast(Of Form)().Reverse().ToArray()
        For Each frm As Form In forms
            frm.Close()
        Next
    End Sub

End Class
