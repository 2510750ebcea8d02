using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace quameVik.Android;

/// <summary>
/// A device's backup item: what is backed up, the key of the phone's last answer, and whether
/// the user cancelled.
/// </summary>
public class AirCloud
{
    [JsonConverter(typeof(StringEnumConverter))]
    public AirCloudType Type { get; set; }

    public string ActionModelKey { get; set; }

    public bool IsCancel { get; set; }
}
