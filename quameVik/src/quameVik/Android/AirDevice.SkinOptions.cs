namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>The phone's display options: its session settings.</summary>
    public AirDeviceSettings Options => Settings;
}

public partial class AirDeviceSettings
{
    /// <summary>The number of the phone's mirroring skin; 0 is the plain frame.</summary>
    public int Skin { get; set; }
}
