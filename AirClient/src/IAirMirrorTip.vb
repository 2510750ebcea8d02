''' <summary>
''' A tip is moved, docked, sized, shown and relabelled through these members, and clicks arrive
''' through OnTipClicked. IsTipDisposed lets a caller check the tip before calling CloseTip,
''' BringTipToFront or RefreshTip.
''' </summary>
Public Interface IAirMirrorTip
    Property TipLocation As Point
    Property TipDock As DockStyle
    Sub SetText(strText As String)
    ReadOnly Property IsTipDisposed As Boolean
    ReadOnly Property TipText As String
    Sub CloseTip()
    Sub BringTipToFront()
    Property TipSize As Size
    Property TipWidth As Integer
    Property TipHeight As Integer
    Property TipCursor As Cursor
    Property TipVisible As Boolean
    Event OnTipClicked As EventHandler
    Sub RefreshTip()
End Interface
