''' <summary>
''' Emoji picker groups; None is 0, followed by the seven categories.
''' </summary>
Public Enum EmojiGroupType
    None
    People
    Nature
    FoodAndDrink
    Celebration
    Activity
    TravelAndPlaces
    ObjectsSymbols
End Enum
