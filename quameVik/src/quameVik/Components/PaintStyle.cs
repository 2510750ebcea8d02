namespace quameVik.Components
{
    /// <summary>
    /// How a tbButton paints its frame: Fill fills it, BorderFill also draws its border.
    /// </summary>
    public enum PaintStyle
    {
        Fill,
        BorderFill
    }
}
