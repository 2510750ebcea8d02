Public Class Configer

    ''' <summary>
    ''' The program's folder, ending in a path separator, so a file name can follow it directly.
    ''' </summary>
    Public Shared ReadOnly Property WorkPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar

End Class
