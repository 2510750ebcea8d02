namespace quameVik.Android
{
    /// <summary>
    /// The level of a line written through Logger; the names are NLog's level names.
    /// </summary>
    public enum LogType
    {
        Debug,
        Info,
        Error
    }
}
