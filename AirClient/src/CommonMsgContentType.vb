''' <summary>
''' Content kinds for a common message: accept, reply or HTML body.
''' </summary>
Public Enum CommonMsgContentType
    Accept
    Reply
    html
End Enum
