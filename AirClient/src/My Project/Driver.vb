Namespace Driver.My.Resources

    ''' <summary>
    ''' The driver installer's two progress pictures (frmDriver reaches them as
    ''' Driver.My.Resources.Resources.X); they are kept in the client's own Resources.resx.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property progress As Bitmap = Global.AirClient.My.Resources.Resources.progress
        Friend ReadOnly Property progress_install As Bitmap = Global.AirClient.My.Resources.Resources.progress_install
    End Module

End Namespace
