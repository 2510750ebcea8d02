namespace quameVik.CoreFoundation
{
	/// <summary>
	/// The kind of an instant-messaging account; Custom goes with IMItem.IMCustom.
	/// </summary>
	public enum IMType
	{
		Custom = -1,
		AIM = 0,
		MSN = 1,
		Yahoo = 2,
		Skype = 3,
		QQ = 4,
		GoogleTalk = 5,
		ICQ = 6,
		Jabber = 7
	}
}
