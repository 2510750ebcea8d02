using Newtonsoft.Json;

namespace quameVik.Android;

/// <summary>
/// The signed-in account, as the server answers it.
/// </summary>
public class AirUser
{
    [JsonProperty("account")]
    public string Account { get; set; }

    [JsonProperty("id")]
    public string ID { get; set; }

    [JsonProperty("nick")]
    public string NickName { get; set; }

    [JsonProperty("hasPicture")]
    public bool HasPicture { get; set; }

    /// <summary>
    /// Premium (VIP) account; the server answers false for a free account.
    /// </summary>
    [JsonProperty("vip")]
    public bool IsVip { get; set; }

    [JsonIgnore]
    public string Password { get; set; }
}
