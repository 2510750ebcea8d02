namespace quameVik.Components
{
    /// <summary>
    /// The shape of a tbButton: Rectangle has square corners whatever its Radius.
    /// </summary>
    public enum ButtonTypes
    {
        Round,
        Rectangle
    }
}
