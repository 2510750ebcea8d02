using System.Runtime.InteropServices;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The COM structured-storage interface IStream, as the storage helpers pass it on.
    /// </summary>
    [ComImport]
    [Guid("0000000C-0000-0000-C000-000000000046")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IStream
    {
    }
}
