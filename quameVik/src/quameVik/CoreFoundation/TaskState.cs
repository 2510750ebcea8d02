namespace quameVik.CoreFoundation
{
	/// <summary>
	/// The state of a transfer task as the transfer lists show it.
	/// </summary>
	public enum TaskState
	{
		Waiting,
		Processing,
		Paused,
		Copying
	}
}
