namespace quameVik.CoreFoundation
{
	/// <summary>
	/// Where the tasks handed to the download manager come from.
	/// </summary>
	public enum TaskSource
	{
		Unknow
	}
}
