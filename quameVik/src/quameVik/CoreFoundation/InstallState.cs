namespace quameVik.CoreFoundation
{
	/// <summary>
	/// The state of a download item from the time it is queued until it ends.
	/// </summary>
	public enum InstallState
	{
		Initialized,
		Waiting,
		Downloading,
		Paused,
		Restoring,
		Succeed,
		Failed
	}
}
