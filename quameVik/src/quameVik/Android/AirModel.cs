namespace quameVik.Android;

/// <summary>
/// What the client knows of a phone model (AirModelKey names the client's own parts, so this
/// lives beside it under its own name).
/// </summary>
public class AirModel
{
    /// <summary>
    /// How often the phone's link is kept alive, in ms. No per-model table is shipped here, so every
    /// model has the default 15 minutes.
    /// </summary>
    public int HearBeatInterval { get; set; } = 900000;

    public static AirModel GetModel(string osVersion, object model)
    {
        return new AirModel();
    }
}
