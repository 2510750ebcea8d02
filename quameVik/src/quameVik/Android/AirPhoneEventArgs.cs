namespace quameVik.Android;

/// <summary>
/// A call of a device (e.g. one to dial back from the call records).
/// </summary>
public class AirPhoneEventArgs : AirEventArgs
{
    public CallInfo CallInfo { get; set; }
}
