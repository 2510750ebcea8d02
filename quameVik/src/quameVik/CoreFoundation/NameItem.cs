/*
 * Labelled name record holding a contact's display name, given, middle and family names, prefix,
 * suffix, and phonetic spellings of the given, middle and family parts. Every property is a plain
 * field accessor with no checks, so null and empty strings are kept exactly as assigned.
 */
namespace quameVik.CoreFoundation
{
	public class NameItem : LabelItem
	{
		private string m_DisplayName;

		private string m_GivenName;

		private string m_FamilyName;

		private string m_Prefix;

		private string m_MiddleName;

		private string m_Suffix;

		/// <summary>
		/// Each phonetic field parallels the given, middle or family name one to one, but nothing
		/// ties its value to that name.
		/// </summary>
		private string m_PhoneticGivenName;

		private string m_PhoneticMiddleName;

		private string m_PhoneticFamilyName;

		/// <summary>
		/// Stored on its own: setting the parts never rebuilds it and setting it never fills the
		/// parts, so the two can disagree.
		/// </summary>
		public string DisplayName
		{
			get
			{
				return m_DisplayName;
			}
			set
			{
				m_DisplayName = value;
			}
		}

		public string GivenName
		{
			get
			{
				return m_GivenName;
			}
			set
			{
				m_GivenName = value;
			}
		}

		public string FamilyName
		{
			get
			{
				return m_FamilyName;
			}
			set
			{
				m_FamilyName = value;
			}
		}

		public string Prefix
		{
			get
			{
				return m_Prefix;
			}
			set
			{
				m_Prefix = value;
			}
		}

		public string MiddleName
		{
			get
			{
				return m_MiddleName;
			}
			set
			{
				m_MiddleName = value;
			}
		}

		public string Suffix
		{
			get
			{
				return m_Suffix;
			}
			set
			{
				m_Suffix = value;
			}
		}

		public string PhoneticGivenName
		{
			get
			{
				return m_PhoneticGivenName;
			}
			set
			{
				m_PhoneticGivenName = value;
			}
		}

		public string PhoneticMiddleName
		{
			get
			{
				return m_PhoneticMiddleName;
			}
			set
			{
				m_PhoneticMiddleName = value;
			}
		}

		public string PhoneticFamilyName
		{
			get
			{
				return m_PhoneticFamilyName;
			}
			set
			{
				m_PhoneticFamilyName = value;
			}
		}

		public NameItem()
		{
		}
	}
}
