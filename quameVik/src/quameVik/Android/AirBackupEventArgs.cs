namespace quameVik.Android;

/// <summary>
/// Progress of a backup or recovery of a device.
/// </summary>
public class AirBackupEventArgs : AirEventArgs
{
    public AirCloudType Type { get; set; }

    public int Progress { get; set; }
}
