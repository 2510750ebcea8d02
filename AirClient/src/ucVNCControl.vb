''' <summary>
''' A remote-screen viewer control that shows a screen image in a picture box and turns clicks on
''' its buttons, menu items and image into its own public events. A host form subscribes to these
''' events and never handles the child controls directly. The control keeps no session state of its
''' own. The ScreenImage property reads and writes the picture box's image directly.
''' </summary>
Public Class ucVNCControl
    Private _originX As Integer
    Private _originY As Integer
    Public Event ScreenshotClick As EventHandler
    Public Event BackClick As EventHandler
    Public Event HomeClick As EventHandler
    Public Event MenuClick As EventHandler
    Public Event InputClick As EventHandler
    Public Event SaveAsClick As EventHandler
    Public Event OpenDirectoryClick As EventHandler
    ''' <summary>
    ''' These mouse events pass the picture box's own MouseEventArgs through unchanged, so their
    ''' coordinates are relative to the picture box.
    ''' </summary>
    Public Event ScreenImageMouseDown As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseMove As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseUp As EventHandler(Of MouseEventArgs)
    Public Event ScreenImageMouseWheel As EventHandler(Of MouseEventArgs)
    Public Property InputChecked As Boolean

    ''' <summary>
    ''' Setting this assigns the picture box's Image, so the new frame is displayed at once.
    ''' </summary>
    Public Property ScreenImage As Image
        Get
            Return picScreenImage.Image
        End Get
        Set(value As Image)
            picScreenImage.Image = value
        End Set
    End Property
    ''' <summary>
    ''' Each button and menu handler raises its event with this control as sender and a new, empty
    ''' EventArgs.
    ''' </summary>
    Private Sub btnScreenshot_Click(c As Object, e As EventArgs) Handles btnScreenshot.Click
        RaiseEvent ScreenshotClick(Me, New EventArgs)
    End Sub
    Private Sub btnBack_Click(c As Object, e As EventArgs) Handles btnBack.Click
        RaiseEvent BackClick(Me, New EventArgs)
    End Sub
    Private Sub btnHome_Click(c As Object, e As EventArgs) Handles btnHome.Click
        RaiseEvent HomeClick(Me, New EventArgs)
    End Sub
    Private Sub btnMenu_Click(c As Object, e As EventArgs) Handles btnMenu.Click
        RaiseEvent MenuClick(Me, New EventArgs)
    End Sub
    Private Sub btnInput_Click(c As Object, e As EventArgs) Handles btnInput.Click
        RaiseEvent InputClick(Me, New EventArgs)
    End Sub
    Private Sub smiSaveAs_Click(c As Object, e As EventArgs) Handles smiSaveAs.Click
        RaiseEvent SaveAsClick(Me, New EventArgs)
    End Sub
    Private Sub smiOpenFolder_Click(c As Object, e As EventArgs) Handles smiOpenFolder.Click
        RaiseEvent OpenDirectoryClick(Me, New EventArgs)
    End Sub
    Private Sub picScreenImage_MouseDown(c As Object, e As MouseEventArgs) Handles picScreenImage.MouseDown
        RaiseEvent ScreenImageMouseDown(Me, e)
    End Sub
    Private Sub picScreenImage_MouseMove(c As Object, e As MouseEventArgs) Handles picScreenImage.MouseMove
        RaiseEvent ScreenImageMouseMove(Me, e)
    End Sub
    Private Sub picScreenImage_MouseUp(c As Object, e As MouseEventArgs) Handles picScreenImage.MouseUp
        ' Unlike down and move, this passes the picture box as sender rather than this control.
        RaiseEvent ScreenImageMouseUp(c, e)
    End Sub
    Private Sub picScreenImage_MouseWheel(c As Object, e As MouseEventArgs) Handles picScreenImage.MouseWheel
        ' The sender here is the picture box, as for mouse up.
        RaiseEvent ScreenImageMouseWheel(c, e)
    End Sub
End Class
