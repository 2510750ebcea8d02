// Stand-in for the obfuscator's string decoder that AirSetting.cs calls. It decodes nothing: every
// string comes back empty, and no hidden text is put in its place.
namespace agtvLX92maXCoreHPXH
{
	public static class C62MMd9YAAPCDnJbx4l
	{
		public static void TRfj9BvHjxT()
		{
		}

		public static bool G1Aj9diXVvc(int id)
		{
			return false;
		}

		public static string pNkj9SDdfRC(int id)
		{
			return string.Empty;
		}
	}
}
