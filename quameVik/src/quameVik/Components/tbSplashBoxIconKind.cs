namespace quameVik.Components
{
    /// <summary>The icon a tbCommonDialog shows beside its title.</summary>
    public enum tbSplashBoxIconKind
    {
        None,
        Warning
    }
}
