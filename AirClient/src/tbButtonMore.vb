Imports quameVik.Components

''' <summary>
''' One more action of a pop-up, listed in the drop-down of frmMoreAction.
''' </summary>
Public Class tbButtonMore
    Inherits tbButton
End Class
