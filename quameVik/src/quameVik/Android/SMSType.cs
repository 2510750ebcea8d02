namespace quameVik.Android
{
    /// <summary>
    /// The box a message sits in, numbered as the phone's message store numbers them.
    /// </summary>
    public enum SMSType
    {
        Inbox = 1,
        Sent = 2,
        Draft = 3,
        Outbox = 4,
        Failed = 5,
        Queued = 6
    }
}
