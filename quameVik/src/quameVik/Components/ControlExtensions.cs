using System;
using System.Windows.Forms;

namespace quameVik.Components;

public static class ControlExtensions
{
    /// <summary>
    /// Runs the action on the control's own thread.
    /// </summary>
    public static void SafeInvoke(this Control control, Action action)
    {
        if (control.InvokeRequired)
            control.Invoke(action);
        else
            action();
    }
}
