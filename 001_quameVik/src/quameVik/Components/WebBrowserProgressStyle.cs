namespace quameVik.Components
{
    /// <summary>Where a browser shows its loading progress: TopMost draws it over the top of the page.</summary>
    public enum WebBrowserProgressStyle
    {
        TopMost
    }
}
