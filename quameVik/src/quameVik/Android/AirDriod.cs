namespace quameVik.Android
{
	/// <summary>
	/// The kinds of a contact's name parts, as Contact.GetString reads them.
	/// </summary>
	public static class AirDriod
	{
		public const string CONST_KIND_FIRST_NAME = "first_name";
		public const string CONST_KIND_MIDDLE_NAME = "middle_name";
		public const string CONST_KIND_LAST_NAME = "last_name";
	}
}
