namespace quameVik.Android;

/// <summary>
/// Which setting changed (SettingsChangedEventArgs.SettingsType).
/// </summary>
public enum SettingsType
{
    shortcode
}
