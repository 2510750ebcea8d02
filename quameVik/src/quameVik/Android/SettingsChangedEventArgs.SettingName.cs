namespace quameVik.Android;

public partial class SettingsChangedEventArgs
{
    /// <summary>The name of the setting that changed (tbRichTextBoxMenu).</summary>
    public string SettingName { get; set; }
}
