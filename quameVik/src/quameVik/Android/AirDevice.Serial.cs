namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>The phone's serial number, by which the device manager finds it (GetDevice).</summary>
    public string Serial => SerialNumber;
}
