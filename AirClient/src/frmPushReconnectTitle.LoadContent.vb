Partial Public Class frmPushReconnectTitle
    ''' <summary>Makes the strip a part of a module page (named and keyed by the module) at the given height.</summary>
    Public Sub LoadContent(strName As String, strID As String, intHeight As Integer)
        Me.TopLevel = False
        Me.Text = strName
        Me.Tag = strID
        Me.Height = intHeight
    End Sub
End Class
