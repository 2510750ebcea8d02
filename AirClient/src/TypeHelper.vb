''' <summary>
''' Conversions between the types the pages and the phone use.
''' </summary>
Public NotInheritable Class TypeHelper

    ''' <summary>Seconds since 1970-01-01 UTC.</summary>
    Public Shared Function DateTimeToUnixTime(dt As DateTime) As Long
        Return New DateTimeOffset(dt).ToUnixTimeSeconds()
    End Function

End Class
