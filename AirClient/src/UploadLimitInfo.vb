''' <summary>
''' A limit a send ran into: the language keys of its title and message.
''' </summary>
Public Class UploadLimitInfo
    Public Property Title As String
    Public Property Message As String

    ''' <summary>A new one for an attachment over the size limit.</summary>
    Public Shared ReadOnly Property AttachmentFileInfo As UploadLimitInfo
        Get
            Return New UploadLimitInfo()
        End Get
    End Property
End Class
