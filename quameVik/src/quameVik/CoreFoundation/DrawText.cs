using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The namespace-level text drawing the client calls as <c>CoreFoundation.DrawText(...)</c> and
    /// <c>DrawText(...)</c>: a standard module, so Visual Basic sees its members in the namespace.
    /// </summary>
    [StandardModule]
    public static class DrawTextModule
    {
        /// <summary>Draws one line of text in rect, placed by align, cut with an ellipsis.</summary>
        public static void DrawText(Graphics g, string text, Font font, Color color, Rectangle rect, ContentAlignment align)
        {
            TextFormatFlags flags = TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPrefix;
            string name = align.ToString();
            flags |= name.StartsWith("Top") ? TextFormatFlags.Top : name.StartsWith("Bottom") ? TextFormatFlags.Bottom : TextFormatFlags.VerticalCenter;
            flags |= name.EndsWith("Left") ? TextFormatFlags.Left : name.EndsWith("Right") ? TextFormatFlags.Right : TextFormatFlags.HorizontalCenter;
            TextRenderer.DrawText(g, text, font, rect, color, flags);
        }

        /// <summary>Draws text left and vertically centred in rect.</summary>
        public static void DrawText(Graphics g, string text, Font font, Rectangle rect, Color color)
        {
            DrawText(g, text, font, color, rect, ContentAlignment.MiddleLeft);
        }
    }
}
