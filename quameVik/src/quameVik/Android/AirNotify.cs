using System.Collections.Generic;
using Newtonsoft.Json;

namespace quameVik.Android;

/// <summary>
/// A notification shown on a phone.
/// </summary>
public class AirNotify
{
    [JsonProperty("id")]
    public string ID { get; set; }

    [JsonProperty("app")]
    public string AppName { get; set; }

    [JsonProperty("title")]
    public string Title { get; set; }

    [JsonProperty("text")]
    public string Content { get; set; }

    /// <summary>
    /// Time on the phone, ms since 1970.
    /// </summary>
    [JsonProperty("time")]
    public long Time { get; set; }

    /// <summary>
    /// Values that fill the #key# places of the notification's actions.
    /// </summary>
    [JsonProperty("extra")]
    public Dictionary<string, object> ExtraDictionary { get; set; } = new Dictionary<string, object>();
}
