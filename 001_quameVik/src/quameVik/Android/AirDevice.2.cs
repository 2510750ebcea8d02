namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>The phone's link: its socket.</summary>
    public AirSocket Connection => AirSocket;
}
