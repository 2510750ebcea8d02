''' <summary>
''' The text settings that drawn text takes its face from; Default holds the controls' font.
''' </summary>
Public Class ConsoleEx

    Public Shared ReadOnly Property [Default] As New ConsoleEx()

    Public Property Font As Font = Control.DefaultFont

End Class
