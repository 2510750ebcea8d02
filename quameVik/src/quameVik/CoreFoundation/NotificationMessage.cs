namespace quameVik.CoreFoundation
{
	/// <summary>
	/// How a page pushed over another goes away: TYPE_BACK gives it a way back to the page under it.
	/// </summary>
	public static class NotificationMessage
	{
		public const int TYPE_BACK = 1;
	}
}
