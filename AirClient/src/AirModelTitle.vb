Imports quameVik.Android
Imports quameVik.CoreFoundation

''' <summary>
''' The title strip of a module page: it shows the name of the module it is loaded with.
''' </summary>
Public Class AirModelTitle
    Inherits UserControl

    Private lblTitle As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}

    Public Sub New()
        Me.Controls.Add(lblTitle)
    End Sub

    Public Sub LoadModel(key As AirModelKey)
        lblTitle.Text = If(key = AirModelKey.Nothing, "", key.Name())
    End Sub

    Public Sub HideTitle()
        Me.Visible = False
    End Sub
End Class
