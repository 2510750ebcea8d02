namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A phone number of a contact; the number is the inherited Value. PicPath is the picture the
	/// phone keeps for this number, if any.
	/// </summary>
	public class PhoneItem : ContactItem
	{
		public string Number
		{
			get
			{
				return Value;
			}
		}

		public string PicPath { get; set; }
	}
}
