namespace quameVik.Android;

/// <summary>What the mirroring windows keep of the last opened session.</summary>
public static class DevRecord
{
	public static WindowsTable LastOpenedWindowsTable { get; } = new WindowsTable();

	public class WindowsTable
	{
		/// <summary>Whether the listen (phone sound) button shows; off until a session turns it on.</summary>
		public bool ShowListeningFunction { get; set; }
	}
}
