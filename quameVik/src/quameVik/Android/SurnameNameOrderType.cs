namespace quameVik.Android
{
	/// <summary>
	/// Whether a contact's given name or surname comes first.
	/// </summary>
	public enum SurnameNameOrderType
	{
		NameSurname = 0,
		SurnameName = 1
	}
}
