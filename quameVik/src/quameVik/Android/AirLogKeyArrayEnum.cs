namespace quameVik.Android
{
    /// <summary>
    /// The keys of a log record's JSON.
    /// </summary>
    public enum AirLogKeyArrayEnum
    {
        LogLevel,
        ErrorMsg,
        LogDateTime
    }
}
