namespace quameVik.Components
{
    /// <summary>
    /// The colour scheme of a tbButton: green (the main action, white text) or grey.
    /// </summary>
    public enum ControlColors
    {
        Green,
        Grey
    }
}
