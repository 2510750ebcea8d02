using System.Drawing;

namespace quameVik.Components;

/// <summary>The title colours of the panels in easy mode (My.Application.EasyMode).</summary>
public static class EasyDragPanel
{
	public static Color TitleColor => Color.FromArgb(0x2B, 0x81, 0xCC);

	public static Color TitleForeColor => Color.White;
}
