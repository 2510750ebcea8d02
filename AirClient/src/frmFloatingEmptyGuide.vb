''' <summary>
''' What a list of the floating panel shows while it loads or has nothing; it sits inside the
''' list's panel.
''' </summary>
Public Class frmFloatingEmptyGuide

    Public Sub New()
        InitializeComponent()
        Me.TopLevel = False
    End Sub

    Public Sub SetEmptyType(ByVal type As AirEmptyType)
        lblHint.Text = If(type = AirEmptyType.Loading, "Loading...", "Nothing here yet.")
    End Sub

End Class
