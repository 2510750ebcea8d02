using System;

namespace quameVik.Android;

/// <summary>
/// Contacts and contact groups added on any device.
/// </summary>
public interface IContactsInterface
{
    event EventHandler<AirEventArgs> OnAddContact;

    event EventHandler<AirEventArgs> OnAddGroup;
}
