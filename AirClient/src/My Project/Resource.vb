Namespace My.Resources

    ''' <summary>
    ''' The same resources under the second name some files reach them by
    ''' (My.Resources.Resource.X); each entry hands on the one in Resources.resx.
    ''' </summary>
    Friend Class Resource
        ''' <summary>
        ''' Shared auto-property initializers run once, when Resource is first used, so every later
        ''' read returns that same Bitmap object.
        ''' </summary>
        Friend Shared ReadOnly Property contact_context_menu_bg As Bitmap = Resources.contact_context_menu_bg
        Friend Shared ReadOnly Property contact_context_menu_select_bg As Bitmap = Resources.contact_context_menu_select_bg
        ''' <summary>
        ''' The web_ entries come in threes per button (left, reload, right), each with the suffixes
        ''' c, h and n.
        ''' </summary>
        Friend Shared ReadOnly Property web_left_c As Bitmap = Resources.web_left_c
        Friend Shared ReadOnly Property web_left_h As Bitmap = Resources.web_left_h
        Friend Shared ReadOnly Property web_left_n As Bitmap = Resources.web_left_n
        Friend Shared ReadOnly Property web_reload_c As Bitmap = Resources.web_reload_c
        Friend Shared ReadOnly Property web_reload_h As Bitmap = Resources.web_reload_h
        Friend Shared ReadOnly Property web_reload_n As Bitmap = Resources.web_reload_n
        Friend Shared ReadOnly Property web_right_c As Bitmap = Resources.web_right_c
        Friend Shared ReadOnly Property web_right_h As Bitmap = Resources.web_right_h
        ''' <summary>
        ''' Adding a picture here needs a matching entry in Resources.resx, or the initializer will
        ''' not compile.
        ''' </summary>
        Friend Shared ReadOnly Property web_right_n As Bitmap = Resources.web_right_n
    End Class

End Namespace
