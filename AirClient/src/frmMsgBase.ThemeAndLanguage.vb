''' <summary>
''' The pop-ups' colours and texts.
''' </summary>
Partial Public Class frmMsgBase

    ''' <summary>Colours the pop-up for a theme: Light is dark text on a white ground.</summary>
    Protected Sub SetThemes(theme As Themes)
        Me.BackColor = Color.White
        Me.ForeColor = Color.FromArgb(51, 51, 51)
    End Sub

    ''' <summary>Puts the designer's text of each control, read as a key, into the current language.</summary>
    Protected Sub InitLangs()
        InitLangs(Me)
    End Sub

    Private Shared Sub InitLangs(parent As Control)
        For Each ctl As Control In parent.Controls
            ctl.Text = GetString(ctl.Text)
            InitLangs(ctl)
        Next
    End Sub
End Class
