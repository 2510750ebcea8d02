namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The edition the program runs as.
    /// </summary>
    public enum RunType
    {
        AirDroid,
        Welmero
    }
}
