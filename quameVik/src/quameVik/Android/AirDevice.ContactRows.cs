using System.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>
    /// The row chosen in the list of the phone's contacts; -1 while none is.
    /// </summary>
    public int SelectedRowIndex { get; set; } = -1;

    public int GetRowCount()
    {
        return Contacts.Count;
    }

    public int GetSelectedRowIndex()
    {
        return SelectedRowIndex;
    }

    public Contact GetSelectedRowData()
    {
        return SelectedRowIndex < 0 ? null : Contacts.Values.ElementAtOrDefault(SelectedRowIndex);
    }
}
