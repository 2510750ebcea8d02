Namespace My

    ''' <summary>The fixed colours the pop-ups use.</summary>
    Friend Module Consts
        ''' <summary>Text that can be acted on (e.g. Send with a reply typed).</summary>
        Friend ReadOnly ColorGray As Color = Color.FromArgb(&HFF666666)
        ''' <summary>Text that cannot be acted on yet (e.g. Send with nothing typed).</summary>
        Friend ReadOnly ColorGrayLight As Color = Color.FromArgb(&HFFCCCCCC)
    End Module

End Namespace
