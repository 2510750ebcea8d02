''' <summary>
''' Time comparisons for the pop-ups' "how long ago" text, and running code on a control's own thread.
''' </summary>
Public Class TsHelper

    ''' <summary>The time as milliseconds since 1970-01-01 (the unit the callers count in).</summary>
    Public Shared Function GetLongTime(dt As Date) As Long
        Return CLng((dt - New Date(1970, 1, 1)).TotalMilliseconds)
    End Function

    ''' <summary>The same day, hour and minute.</summary>
    Public Shared Function EqualDateToMinute(dt1 As Date, dt2 As Date) As Boolean
        Return dt1.ToString("yyyyMMddHHmm") = dt2.ToString("yyyyMMddHHmm")
    End Function

    ''' <summary>The same calendar day.</summary>
    Public Shared Function EqualDateToDay(dt1 As Date, dt2 As Date) As Boolean
        Return dt1.Date = dt2.Date
    End Function

    Public Shared Function EqualDate(dt1 As Date, dt2 As Date) As Boolean
        Return EqualDateToDay(dt1, dt2)
    End Function

    ''' <summary>The same day and hour.</summary>
    Public Shared Function EqualDateAndTimeHour(dt1 As Date, dt2 As Date) As Boolean
        Return dt1.ToString("yyyyMMddHH") = dt2.ToString("yyyyMMddHH")
    End Function

    ''' <summary>Runs the action on the control's thread (at once when already there).</summary>
    Public Shared Sub InvokeControl(ctl As Control, action As Action)
        If ctl.InvokeRequired Then
            ctl.Invoke(action)
        Else
            action()
        End If
    End Sub

End Class
