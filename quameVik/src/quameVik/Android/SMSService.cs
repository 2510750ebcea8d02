namespace quameVik.Android
{
    /// <summary>
    /// The service a message went through.
    /// </summary>
    public enum SMSService
    {
        SMS = 0,
        MMS = 1
    }
}
