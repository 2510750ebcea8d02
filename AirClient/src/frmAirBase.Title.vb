Partial Public Class frmAirBase
    ''' <summary>The page's title; a page places its own parts below it.</summary>
    Protected lblTitle As New tbLabel
End Class
