Imports quameVik.Components

''' <summary>
''' Small window helpers: placing a window, the hint of a page's hint button, showing a file in the
''' file manager.
''' </summary>
Public Class UIHelper

    ''' <summary>Centres the window over the active window, or on the screen when there is none.</summary>
    Public Shared Sub centerParent(frm As Form)
        Dim owner As Form = If(frm.Owner, Form.ActiveForm)
        Dim area As Rectangle = If(owner IsNot Nothing AndAlso owner IsNot frm, owner.Bounds, Screen.PrimaryScreen.WorkingArea)
        frm.StartPosition = FormStartPosition.Manual
        frm.Location = New Point(area.X + (area.Width - frm.Width) \ 2, area.Y + (area.Height - frm.Height) \ 2)
    End Sub

    ''' <summary>Shows the hint in the button: a text, or the text of a hint control.</summary>
    Public Shared Sub SetHint(btn As tbButton, hint As Object)
        btn.Text = If(TypeOf hint Is Control, CType(hint, Control).Text, CStr(hint))
        btn.Visible = Not String.IsNullOrEmpty(btn.Text)
    End Sub

    ''' <summary>Opens the folder in the file manager, with the file selected when one is named.</summary>
    Public Shared Sub OpenFolderAndSelectItems(path As String, blnSelect As Boolean)
        If blnSelect AndAlso IO.File.Exists(path) Then
            Util.GotoExplorerEx.GotoFolderEx(path)
        Else
            Helper.OpenWebPage(If(IO.Directory.Exists(path), path, IO.Path.GetDirectoryName(path)))
        End If
    End Sub

End Class
