namespace quameVik.Components
{
    /// <summary>The button a tbDataGridViewEx column draws at the right of its cells: Remove draws a cross.</summary>
    public enum CellButtonStyle
    {
        None,
        Remove
    }
}
