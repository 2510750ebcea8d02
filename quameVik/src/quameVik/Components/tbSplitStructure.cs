namespace quameVik.Components
{
    /// <summary>
    /// Which parts of a control's picture are split off and drawn: all of it, the right part, or split by width.
    /// </summary>
    public enum tbSplitStructure
    {
        All,
        Right,
        SplitWidth
    }
}
