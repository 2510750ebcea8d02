Public Class Make

    ''' <summary>
    ''' A message box over the owner with the program's name as title. The buttons and the icon
    ''' come from the MsgBoxStyle, whose values match MessageBoxButtons and MessageBoxIcon, and so
    ''' does the answer.
    ''' </summary>
    Public Shared Function ShowMsg(ByVal owner As IWin32Window, ByVal strText As String, ByVal style As MsgBoxStyle) As MsgBoxResult
        Return CType(MessageBox.Show(owner, strText, Application.ProductName, CType(style And &H7, MessageBoxButtons), CType(style And &H70, MessageBoxIcon)), MsgBoxResult)
    End Function

End Class
