''' <summary>
''' Reasons a session ends, such as being kicked out, a password change, an unbound PC or a failed
''' token.
''' </summary>
Public Enum AirKnockOutType
    KNOCKOUT
    CHANGE_PASSWORD
    SERVER_DISCONNECTED
    UNBIND_PC
    JWT_TOKEN_FAILED
    FORBIDDED
    Text
    SessionOut
    Kickout
End Enum
