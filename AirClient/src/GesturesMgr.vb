''' <summary>
''' Mouse gestures of the pages: AddHover shows a button only while the mouse is over it or one of
''' the controls beside it.
''' </summary>
Public NotInheritable Class GesturesMgr

    Public Shared Sub AddHover(btn As Control, ParamArray others() As Control)
        btn.Visible = False
        For Each ctl As Control In others.Concat({btn})
            AddHandler ctl.MouseEnter, Sub(s, e) btn.Visible = True
            AddHandler ctl.MouseLeave, Sub(s, e) btn.Visible = btn.RectangleToScreen(btn.ClientRectangle).Contains(Control.MousePosition)
        Next
    End Sub

End Class
