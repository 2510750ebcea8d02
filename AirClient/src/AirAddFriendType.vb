''' <summary>
''' Ways to add, remove, verify or invite a friend, by typed or fixed email.
''' </summary>
Public Enum AirAddFriendType
    VariableEmail
    FixedEmail
    RemoveFriend
    VerifyFriend
    InviteFriend
End Enum
