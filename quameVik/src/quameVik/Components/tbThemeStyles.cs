namespace quameVik.Components
{
    /// <summary>
    /// The theme of a tbButton: Style1 is a bordered button on white, Style3 one filled with its border colour and white text.
    /// </summary>
    public enum tbThemeStyles
    {
        Style1,
        Style3
    }
}
