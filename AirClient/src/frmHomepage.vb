''' <summary>
''' The home view of the home page (frmAirMirrorHome, ViewStyle.HomePage).
''' </summary>
Public Class frmHomepage
    Inherits frmAirBase

    Public Sub New(app As IApplication)
        MyBase.New(app)
    End Sub
End Class
