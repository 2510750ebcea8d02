using Newtonsoft.Json;

namespace quameVik.Android;

/// <summary>
/// The phone's last update times of its photos and videos (ms since 1970).
/// </summary>
public class AirCloudUTS
{
    [JsonProperty("photo")]
    public long PhotoUTS { get; set; }

    [JsonProperty("video")]
    public long VideoUTS { get; set; }
}
