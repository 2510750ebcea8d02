using System.Drawing;

namespace quameVik.Components
{
    /// <summary>Colours of the small tool windows: their background, shadow and border lines.</summary>
    public static class tbResources
    {
        public static readonly Color WinBGColor = Color.White;
        public static readonly Color WinBorderColor = Color.FromArgb(60, 0, 0, 0);
        public static readonly Color WinBorderColor2 = Color.FromArgb(190, 190, 190);
        public static readonly Color WinBorderColor4 = Color.FromArgb(230, 230, 230);
    }
}
