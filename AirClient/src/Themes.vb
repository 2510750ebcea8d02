''' <summary>The colour themes of the pop-ups (frmMsgBase.SetThemes).</summary>
Public Enum Themes
    Light
End Enum
