namespace quameVik.Components
{
    /// <summary>
    /// Where the mouse stands against a control or a row.
    /// </summary>
    public enum MouseStates
    {
        None,
        Normal,
        Hover,
        Down,
        Leave
    }
}
