using System.Data;

namespace quameVik.Android;

public partial class AirDevice
{
    private AirCloudPhone mPhone;

    /// <summary>
    /// The phone as the backup records know it: its id, and the database of those records once one is opened.
    /// </summary>
    public AirCloudPhone Phone => mPhone ??= new AirCloudPhone { uid = SerialNumber, db = OpenRecords() };
}

/// <summary>
/// A phone's entry in the backup records: uid keys its rows, db is the records' database.
/// </summary>
public class AirCloudPhone
{
    public string uid { get; set; }

    public IDbConnection db { get; set; }
}
