''' <summary>
''' The pictures the nearby-device panels show, taken from the program's resources.
''' </summary>
Public Class EmbedIcon
    Public Shared ReadOnly Property Icon As Icon = My.Resources.favicon
    Public Shared ReadOnly Property neigbher_info_bonjour As Image = CType(My.Resources.ResourceManager.GetObject("neigbher_info_bonjour"), Image)
    Public Shared ReadOnly Property neigbher_info_update As Image = CType(My.Resources.ResourceManager.GetObject("neigbher_info_update"), Image)
    Public Shared ReadOnly Property neighbor_info_unknown_version As Image = CType(My.Resources.ResourceManager.GetObject("neighbor_info_unknown_version"), Image)
End Class
