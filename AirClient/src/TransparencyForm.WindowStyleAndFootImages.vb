''' <summary>
''' The window style words that the tips change, and the skins' foot pictures that they draw.
''' </summary>
Partial Public Class TransparencyForm

    Protected Const GWL_EXSTYLE As Integer = -20
    Protected Const WS_EX_TRANSPARENT As UInt32 = &H20UI

    ''' <summary>The foot picture of each mirroring skin, by the phone's skin number (AirDevice.Options.Skin).</summary>
    Protected Shared ReadOnly FootImages As Image() = {My.Resources.mirror_skin_foot}
End Class
