namespace quameVik.Android;

/// <summary>
/// The last backed-up times of a device's photos and videos (ms since 1970), from its AirCloud
/// settings file ("photo", "video").
/// </summary>
public class AirCloudLTS
{
    public long PhotoLTS { get; set; }

    public long VideoLTS { get; set; }
}
