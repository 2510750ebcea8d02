''' <summary>
''' Action a grid row shows or is doing: badge, delete, arrow, or blacklist state.
''' </summary>
Public Enum AirDataGridViewRowOperation
    None
    BadgeNumber
    Delete
    Deleteing
    RightArrow
    BlackList
    BackListOpen
    BackListClose
End Enum
