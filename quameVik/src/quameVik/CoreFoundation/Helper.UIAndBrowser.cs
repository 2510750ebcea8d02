using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;

namespace quameVik.CoreFoundation
{
    public static partial class Helper
    {
        /// <summary>
        /// Runs the action on the UI thread (that of the program's first open window), and waits for it.
        /// </summary>
        public static void UIDispatcher(Action action)
        {
            Form form = Application.OpenForms.Count > 0 ? Application.OpenForms[0] : null;
            if (form != null && form.InvokeRequired)
            {
                form.Invoke(action);
            }
            else
            {
                action();
            }
        }

        public static Color GetColor(int r, int g, int b)
        {
            return Color.FromArgb(r, g, b);
        }

        /// <summary>
        /// Opens the page (or a folder) in the system's browser; nothing happens when there is none. Where the shell
        /// starts no opener for an address (Mono), the desktop's opener, xdg-open, is started by name.
        /// </summary>
        public static void OpenWebPage(string url)
        {
            try
            {
                Process.Start(new ProcessStartInfo(url) { UseShellExecute = true });
            }
            catch (Win32Exception)
            {
                try
                {
                    Process.Start("xdg-open", url);
                }
                catch (Win32Exception)
                {
                }
            }
        }
    }
}
