using Newtonsoft.Json;

namespace quameVik.Android;

/// <summary>
/// A photo album on the phone.
/// </summary>
public class AndroidPhotoLibrary
{
    [JsonProperty("name")]
    public string Name { get; set; }

    [JsonProperty("path")]
    public string Path { get; set; }

    [JsonProperty("count")]
    public int Count { get; set; }
}
