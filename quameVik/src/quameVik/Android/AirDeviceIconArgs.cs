using System.Drawing;

namespace quameVik.Android;

/// <summary>
/// A device's icon has been downloaded.
/// </summary>
public class AirDeviceIconArgs : AirEventArgs
{
    public Image IconImage { get; set; }
}
