namespace quameVik.Components
{
    /// <summary>
    /// A tbButton that carries the link its hint points to.
    /// </summary>
    public class tbButtonWithLink : tbButton
    {
        public string Link { get; set; }
    }
}
