''' <summary>
''' The mirror calls OnCloseMe and RefreshButtonText on its host, and reads ParentLocation or
''' listens for its change.
''' </summary>
Public Interface IAirMirrorHost
    Sub OnCloseMe()
    Sub RefreshButtonText(strText As String)
    Property ParentLocation As Point
    Event OnParentLocationChanged As EventHandler
End Interface
