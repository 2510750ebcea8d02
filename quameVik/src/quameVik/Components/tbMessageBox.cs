using System;
using System.Windows.Forms;

namespace quameVik.Components
{
    /// <summary>
    /// The program's message box. The icon is given as any enum whose value names one of
    /// MessageBoxIcon's (Information, Warning, Question, Error …); other names show no icon.
    /// </summary>
    public static class tbMessageBox
    {
        public static DialogResult Show(string caption, string text, MessageBoxButtons buttons, Enum icon = null)
        {
            return ShowDialog(null, caption, text, buttons, icon);
        }

        public static DialogResult ShowDialog(IWin32Window owner, string caption, string text, MessageBoxButtons buttons, Enum icon = null)
        {
            MessageBoxIcon boxIcon;
            if (icon == null || !Enum.TryParse(icon.ToString(), out boxIcon)) boxIcon = MessageBoxIcon.None;
            return MessageBox.Show(owner, text, caption, buttons, boxIcon);
        }
    }
}
