''' <summary>
''' Sets every direct child of a TableLayoutPanel to a transparent background, optionally also
''' enlarging the fonts of text controls, then invalidates the panel so the change is repainted.
''' </summary>
Public Class ComponentHelper

    Public Shared Sub AdjustTableLayoutPanelControl(pnlMain As TableLayoutPanel)
        For Each control As Control In pnlMain.Controls
            control.BackColor = Color.Transparent
        Next

        pnlMain.Invalidate()
    End Sub


    Public Shared Sub AdjustTableLayoutPanelControlBackColor(pnlMain As TableLayoutPanel)
        For Each control As Control In pnlMain.Controls

            SetControlBackColor(control)

        Next

        pnlMain.Invalidate()
    End Sub

    Public Shared Sub SetControlBackColor(con As Control)

        con.BackColor = Color.Transparent

        If TypeOf con Is Label OrElse TypeOf con Is CheckBox OrElse TypeOf con Is quameVik.Components.tbLink Then
            Dim font0 As System.Drawing.Font = con.Font

            ' Each call adds 0.25 to the current size, so calling it twice on the same control
            ' grows the font twice; family, style and unit are kept.
            con.Font = New Font(font0.FontFamily, font0.Size + 0.25F, font0.Style, font0.Unit)

        End If

    End Sub

End Class
