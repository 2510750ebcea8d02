''' <summary>
''' The row of action buttons of a message pop-up; it stands where the pop-up keeps its button panel.
''' </summary>
Public Class CtrlListAction
    Inherits FlowLayoutPanel
End Class
