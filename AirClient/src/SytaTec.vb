''' <summary>
''' The screen's scale: its DPI over the 96 that the layouts are drawn for.
''' </summary>
Public NotInheritable Class SytaTec
    Public Shared ReadOnly DpiConst As Single = GetDpiConst()

    Private Shared Function GetDpiConst() As Single
        Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
            Return g.DpiX / 96.0F
        End Using
    End Function
End Class
