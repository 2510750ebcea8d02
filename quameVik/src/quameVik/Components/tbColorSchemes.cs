namespace quameVik.Components
{
    /// <summary>
    /// The colour scheme of a tbRadioButton: Light draws its tick on a light ground.
    /// </summary>
    public enum tbColorSchemes
    {
        Light
    }
}
