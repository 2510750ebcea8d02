''' <summary>
''' The program's window helpers that the pages laid over the main view area call unqualified:
''' the theme's colour, the application icon, where an inline mirroring window goes, full screen,
''' and the view area's resizing news.
''' </summary>
Public Module Instance

    Public NotInheritable Class ThemeColor
        Public Shared ReadOnly Win10BackColor As Color = Color.White
    End Class

    ''' <summary>The view area began or ended a resize (sender: the AirViewArea).</summary>
    Public Event OnIsResizingChanged As EventHandler

    Friend Sub RaiseIsResizingChanged(sender As Object)
        RaiseEvent OnIsResizingChanged(sender, EventArgs.Empty)
    End Sub

    Public Function GetAppIcon() As Icon
        Return My.Resources.favicon
    End Function

    ''' <summary>The screen point, kept inside the working area of the screen that holds it.</summary>
    Public Function GetFrmLocation(pt As Point) As Point
        Dim area As Rectangle = Screen.FromPoint(pt).WorkingArea
        Return New Point(Math.Min(Math.Max(pt.X, area.Left), area.Right - 1), Math.Min(Math.Max(pt.Y, area.Top), area.Bottom - 1))
    End Function

    ''' <summary>Inline mirroring shows only while the main window is not minimized.</summary>
    Public Function EnableInlineVNC() As Boolean
        Return FrmMain.Instance.WindowState <> FormWindowState.Minimized
    End Function

    ''' <summary>Mirroring full screen: the main window fills the screen.</summary>
    Public Sub AirCommand_FullScreen()
        FrmMain.Instance.WindowState = FormWindowState.Maximized
    End Sub

    ''' <summary>Mirroring has ended: the main window takes back the size it had.</summary>
    Public Sub RemoveFromMirror()
        FrmMain.Instance.WindowState = FormWindowState.Normal
    End Sub

    ''' <summary>"resize" shows the resize cursor over the panel; anything else the default one.</summary>
    Public Sub ChangeCursor(pnl As quameVik.Components.tbPanel, strCursor As String)
        pnl.Cursor = If(strCursor = "resize", Cursors.SizeNWSE, Cursors.Default)
    End Sub
End Module
