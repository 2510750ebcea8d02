''' <summary>
''' States of a dialing run, covering each call and pause, resume, stop and enable.
''' </summary>
Public Enum DialState
    Waiting
    Calling
    Dial
    EndCall
    Skip
    Failed
    Pause
    [Resume]
    [Stop]
    Disabled
    Enabled
End Enum
