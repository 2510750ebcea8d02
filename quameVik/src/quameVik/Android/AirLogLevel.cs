namespace quameVik.Android
{
    /// <summary>
    /// The level of a log record (AirLog.Log).
    /// </summary>
    public enum AirLogLevel
    {
        Trace,
        Debug,
        Info,
        Warn,
        Error,
        Fatal,
        Exception
    }
}
