namespace quameVik.Android;

public partial class SettingsChangedEventArgs
{
    /// <summary>The setting that changed, as the settings window names it (e.g. AirModelKey.ImageDownloadPath).</summary>
    public AirModelKey Key { get; set; }

    public object Value => NewValue;
}
