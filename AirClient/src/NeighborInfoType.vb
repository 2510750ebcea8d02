''' <summary>
''' Neighbor discovery states, covering searching, Bonjour problems and neighbors needing newer
''' versions.
''' </summary>
Public Enum NeighborInfoType
    'Searching
    Searching
    NoBonjour
    NoFriend
    FailedToStartBonjour
    BonjourNotInstalled
    DetectingNeigherServerCompatibility
    NeighborWindowsNeedsNewVersion
    NeighborAndroidNeedsNewVersion
End Enum
