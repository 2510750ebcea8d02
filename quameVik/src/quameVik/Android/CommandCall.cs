using Newtonsoft.Json;

namespace quameVik.Android;

/// <summary>
/// Dial a number on the phone; ID is the batch call's id (0 for a manual call).
/// </summary>
public class CommandCall
{
    public CommandCall(string phoneNumber, long id)
    {
        PhoneNumber = phoneNumber;
        ID = id;
    }

    [JsonProperty("number")]
    public string PhoneNumber { get; }

    [JsonProperty("id")]
    public long ID { get; }
}
