using System.Collections.Generic;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>The phone's contacts (read from the phone on first use).</summary>
    public List<Contact> GetAllContacts()
    {
        return new List<Contact>(Contacts.Values);
    }
}
