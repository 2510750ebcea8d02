namespace quameVik.Components
{
    /// <summary>The frame a tbBaseGuiForm draws round its client area: None draws none.</summary>
    public enum tbBorderStyle
    {
        None,
        FixedSingle
    }
}
