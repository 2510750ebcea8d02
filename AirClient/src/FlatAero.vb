''' <summary>
''' The flat click look: the clicked control is repainted at once, before the form acts on the click.
''' </summary>
Public Module FlatAero
    Public Sub FlatAeroClick(ctrl As Control)
        ctrl.Refresh()
    End Sub
End Module
