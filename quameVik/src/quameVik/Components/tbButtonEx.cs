namespace quameVik.Components
{
    /// <summary>
    /// A tbButton under the name frmAirTabControl's designer gives it.
    /// </summary>
    public class tbButtonEx : tbButton
    {
    }
}
