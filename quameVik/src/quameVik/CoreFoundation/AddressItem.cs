namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A postal address of a contact.
	/// </summary>
	public class AddressItem : LabelItem
	{
		public string Region { get; set; }

		public string City { get; set; }

		public string Country { get; set; }
	}
}
