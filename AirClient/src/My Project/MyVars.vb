Namespace My

    ''' <summary>The screen areas that the pop-up windows place themselves by.</summary>
    Friend Module Vars
        ''' <summary>The primary screen's working area (without the task bar).</summary>
        Friend ReadOnly Property WorkingArea As Rectangle
            Get
                Return Screen.PrimaryScreen.WorkingArea
            End Get
        End Property

        ''' <summary>The bounds that take in every screen.</summary>
        Friend ReadOnly Property MaxScreenBounds As Rectangle
            Get
                Return SystemInformation.VirtualScreen
            End Get
        End Property
    End Module

    Partial Friend Class MyApplication
        ''' <summary>Easy mode: the simpler look with the moving cloud; off unless set.</summary>
        Friend Property EasyMode As Boolean
    End Class

End Namespace
