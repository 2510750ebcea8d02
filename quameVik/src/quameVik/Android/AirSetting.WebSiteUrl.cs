namespace quameVik.Android;

public partial class AirSetting
{
    /// <summary>
    /// The web site that the site and store pages open (e.g. http://127.0.0.1:8730).
    /// </summary>
    public static string WebSiteUrl => GetFileValue("WebSiteUrl");
}
