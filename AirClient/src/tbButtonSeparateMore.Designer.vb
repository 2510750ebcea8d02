Partial Class tbButtonSeparateMore
    Inherits System.Windows.Forms.Control

    ''' <summary>  
    ''' Clean up any resources being used.  
    ''' </summary>  
    ''' <param name="disposing">为 true 时释放托管资源和非托管资源；为 false 时仅释放非托管资源。</param>  
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

End Class
