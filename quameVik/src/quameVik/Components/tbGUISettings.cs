using System.Drawing;

namespace quameVik.Components
{
    /// <summary>Colours shared by the program's windows.</summary>
    public static class tbGUISettings
    {
        public static readonly Color BackColor = Color.FromArgb(245, 246, 248);
    }
}
