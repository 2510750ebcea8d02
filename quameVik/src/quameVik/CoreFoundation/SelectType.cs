namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The side a sync conflict's handler keeps.
    /// </summary>
    public enum SelectType
    {
        Source,
        Destination
    }
}
