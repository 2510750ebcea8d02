namespace quameVik.CoreFoundation
{
	public partial class Contact
	{
		/// <summary>The largest file a premium account may send (1 GB).</summary>
		public const long QUAMEVIK_PREMIUM_FILE_SIZE = 1024L * 1024 * 1024;
	}
}
