using System.Runtime.InteropServices;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The OLE drop target (IDropTarget) that RegisterDragDrop takes.
    /// </summary>
    [ComImport]
    [Guid("00000122-0000-0000-C000-000000000046")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IOleDropTarget
    {
    }
}
