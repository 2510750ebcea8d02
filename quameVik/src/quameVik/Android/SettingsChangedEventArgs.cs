/*
 * Event data naming which setting changed, with its old and new values boxed as object.
 */
using System;

namespace quameVik.Android;

public partial class SettingsChangedEventArgs : EventArgs
{
    public SettingsType SettingsType { get; set; }

    public object OldValue { get; set; }

    public object NewValue { get; set; }
}
