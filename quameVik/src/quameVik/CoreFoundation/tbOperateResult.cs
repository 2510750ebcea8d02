namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The result of a transfer operation, kept in the task's Data.
    /// </summary>
    public class tbOperateResult
    {
    }
}
