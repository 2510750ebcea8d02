namespace quameVik.Android;

/// <summary>
/// The names and ids under which a page of the program is known.
/// </summary>
public class AirProductInfo
{
    public static AirProductInfo Instance { get; } = new AirProductInfo();

    public string Name_File => AirPilot.Name_File;

    public string ID_File => AirPilot.Name_File;

    public string ModelName_File => AirPilot.Name_File;
}
