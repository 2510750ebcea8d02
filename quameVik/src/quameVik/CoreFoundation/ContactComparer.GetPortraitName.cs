namespace quameVik.CoreFoundation
{
	public partial class ContactComparer
	{
		/// <summary>
		/// The name a contact is listed under: its display name ("" for none).
		/// </summary>
		private static string GetPortraitName(Contact contact)
		{
			return contact == null ? string.Empty : contact.DisplayName ?? string.Empty;
		}
	}
}
