''' <summary>
''' Plain holder for one call's details; properties accept any value unchecked.
''' </summary>
Public Class AirPhoneCallInfo
    Public Enum PhoneCallType
        Manual
        Batch
    End Enum

    Private Shared mLastID As Long = DateTime.Now.Ticks

    Public Property Number As String
    Public Property ID As Long
    Public Property State As DialState

    ''' <summary>
    ''' A new call ID, one higher than the last one given out.
    ''' </summary>
    Public Shared Function CreateID() As Long
        Return Threading.Interlocked.Increment(mLastID)
    End Function
End Class
