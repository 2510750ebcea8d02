namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A group on the phone that contacts belong to.
	/// </summary>
	public class ContactGroup
	{
		public string GroupID { get; set; }

		public string name { get; set; }
	}
}
