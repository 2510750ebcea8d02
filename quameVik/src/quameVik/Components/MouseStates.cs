namespace quameVik.Components
{
    /// <summary>
    /// Where the mouse stands against a control or a row. Hover is 1: a call record's row marks the
    /// pointer over its delete area with 1.
    /// </summary>
    public enum MouseStates
    {
        None,
        Hover,
        Normal,
        Down,
        Leave
    }
}
