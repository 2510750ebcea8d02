''' <summary>
''' The module a page of the side bar shows.
''' </summary>
Public Enum SidebarItemType
    Contacts
End Enum
