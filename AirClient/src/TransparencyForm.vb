''' <summary>
''' Base of the tips and prompts laid over other windows (mirroring guide, recording time, input
''' method setting, USB authorization, ...): a borderless window, kept off the taskbar, that paints
''' without flicker.
''' </summary>
Public Class TransparencyForm
    Inherits Form

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.DoubleBuffered = True
    End Sub
End Class
