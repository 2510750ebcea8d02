''' <summary>
''' Numbers as the pages show them.
''' </summary>
Public NotInheritable Class MathHelper

    ''' <summary>A size in bytes with its unit, e.g. 25 MB or 1.5 KB.</summary>
    Public Shared Function GetFileSizeSuffix(lngSize As Long) As String
        Dim units() As String = {"B", "KB", "MB", "GB", "TB"}
        Dim dblSize As Double = lngSize
        Dim i As Integer = 0
        While dblSize >= 1024 AndAlso i < units.Length - 1
            dblSize /= 1024
            i += 1
        End While
        Return String.Format("{0:0.##} {1}", dblSize, units(i))
    End Function

End Class
