namespace quameVik.Android;

/// <summary>
/// The phone's answer to a backup handshake: the key the next cloud message carries.
/// </summary>
public class AirCloudModelKeyEventArgs : AirEventArgs
{
    public string Key { get; set; }
}
