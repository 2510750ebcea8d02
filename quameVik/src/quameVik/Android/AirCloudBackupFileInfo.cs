namespace quameVik.Android;

/// <summary>
/// The file an automatic backup reached last, from the AirCloud settings file ("lastFile").
/// </summary>
public class AirCloudBackupFileInfo
{
    public string Path { get; set; }

    public long Size { get; set; }

    public long Time { get; set; }
}
