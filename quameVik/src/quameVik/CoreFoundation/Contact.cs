using System.Collections.Generic;
using System.Linq;
using quameVik.Android;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A contact of the phone's address book.
	/// </summary>
	public partial class Contact
	{
		public string Id { get; set; }

		public string DisplayName { get; set; }

		public string FirstName { get; set; }

		public string MiddleName { get; set; }

		public string LastName { get; set; }

		public string FullName { get; set; }

		public string NameSuffix { get; set; }

		public string NickName { get; set; }

		public string Title { get; set; }

		public string Note { get; set; }

		/// <summary>
		/// The photo as Base64 text; PicPath is the same photo saved as a file.
		/// </summary>
		public string Photo { get; set; }

		public string PicPath { get; set; }

		/// <summary>
		/// The contact's main number, as the call records show it.
		/// </summary>
		public string CtctInfoMain { get; set; }

		public List<ContactItem> PhoneItems { get; set; } = new List<ContactItem>();

		public List<ContactItem> EmailItems { get; set; } = new List<ContactItem>();

		public List<AddressItem> AddressItems { get; set; } = new List<AddressItem>();

		public List<ContactGroup> Groups { get; set; } = new List<ContactGroup>();

		public IEnumerable<PhoneItem> Numbers
		{
			get { return PhoneItems.OfType<PhoneItem>(); }
		}

		/// <summary>
		/// One name part by its kind (AirDriod.CONST_KIND_*); another kind gives null.
		/// </summary>
		public string GetString(string kind)
		{
			switch (kind)
			{
				case AirDriod.CONST_KIND_FIRST_NAME:
					return FirstName;
				case AirDriod.CONST_KIND_MIDDLE_NAME:
					return MiddleName;
				case AirDriod.CONST_KIND_LAST_NAME:
					return LastName;
			}
			return null;
		}
	}
}
