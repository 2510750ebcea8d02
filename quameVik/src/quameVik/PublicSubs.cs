using System;
using System.Drawing.Text;
using System.IO;

namespace quameVik;

/// <summary>Shared helpers of the windows.</summary>
public static class PublicSubs
{
	/// <summary>The program's own fonts: the font files of the Fonts folder beside the program.</summary>
	public static readonly PrivateFontCollection pfc = LoadFonts();

	private static PrivateFontCollection LoadFonts()
	{
		PrivateFontCollection fonts = new PrivateFontCollection();
		string folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Fonts");
		if (Directory.Exists(folder))
		{
			foreach (string file in Directory.GetFiles(folder, "*.ttf"))
			{
				fonts.AddFontFile(file);
			}
		}
		return fonts;
	}
}
