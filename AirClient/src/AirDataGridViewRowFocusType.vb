''' <summary>
''' Tells whether a grid row is highlighted because it is selected or because the mouse is over it.
''' </summary>
Public Enum AirDataGridViewRowFocusType
    Selected
    MouseHover
End Enum
