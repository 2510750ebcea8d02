namespace quameVik.Android;

/// <summary>
/// The module names the pushes of the account carry (AirEventArgs.ModelName).
/// </summary>
public static class AirPilot
{
    public const string Name_File = "file";
}
