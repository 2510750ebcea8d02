namespace quameVik.CoreFoundation
{
    /// <summary>A device that a transfer reports its progress for (ImportProgressArgs.Device).</summary>
    public interface IDevice
    {
    }
}
