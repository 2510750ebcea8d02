namespace quameVik.CoreFoundation
{
	/// <summary>
	/// Whether an item was made here (New) or loaded with an existing identifier (Modify).
	/// </summary>
	public enum ChangeType
	{
		New,
		Modify
	}
}
