''' <summary>
''' Where a package came from: iTunes 1 or Others 2.
''' </summary>
Public Enum PackageSource
    iTunes = 1
    Others = 2
End Enum
