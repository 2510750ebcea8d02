''' <summary>
''' Message box icons: the standard set plus extra log, VIP and message icons.
''' </summary>
Public Enum tbMessageBoxIcon
    None
    Asterisk
    [Error]
    Exclamation
    Hand
    Information
    Question
    [Stop]
    Warning
    Sendlog
    BatchCallVIP
    PhoneCallWanVIP
    Message
End Enum
