''' <summary>
''' Message send states numbered 1 to 3, so 0, the default, matches no member.
''' </summary>
Public Enum MessageStatus
    Sending = 1
    Failure = 2
    Succeed = 3
End Enum
