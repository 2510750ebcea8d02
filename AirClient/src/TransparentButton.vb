' Extends tbButton so it skips background painting and adds the Win32 transparent extended window
' style when its window handle is created.
Imports quameVik.Components

Public Class TransparentButton
    Inherits tbButton
    Protected Overrides ReadOnly Property CreateParams As System.Windows.Forms.CreateParams
        Get
            Const WS_EX_TRANSPARENT As Integer = &H20
            Dim cp As Windows.Forms.CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_TRANSPARENT
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' Left empty so the base background fill never runs.
    ''' </summary>
    Protected Overrides Sub OnPaintBackground(ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub
End Class
