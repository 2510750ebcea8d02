namespace quameVik.Components
{
    /// <summary>
    /// The look of a tbButton: Primary is filled in the accent colour.
    /// </summary>
    public enum BtnType
    {
        Normal,
        Primary
    }
}
