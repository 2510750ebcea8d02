/*
 * Organization field of a contact, extending ContactItem's label and value with title, department,
 * job description, symbol, phonetic name, office location and a phonetic name style. All seven are
 * plain string fields with no validation.
 */
namespace quameVik.CoreFoundation
{
	public class OrganizationItem : ContactItem
	{
		private string m_Title;

		private string m_Department;

		private string m_JobDescription;

		private string m_Symbol;

		private string m_PhoneticName;

		private string m_OfficeLocation;

		/// <summary>
		/// A plain string, so any style text is stored unchecked.
		/// </summary>
		private string m_PhoneticNameStyle;

		public string Title
		{
			get
			{
				return m_Title;
			}
			set
			{
				m_Title = value;
			}
		}

		public string Department
		{
			get
			{
				return m_Department;
			}
			set
			{
				m_Department = value;
			}
		}

		public string JobDescription
		{
			get
			{
				return m_JobDescription;
			}
			set
			{
				m_JobDescription = value;
			}
		}

		public string Symbol
		{
			get
			{
				return m_Symbol;
			}
			set
			{
				m_Symbol = value;
			}
		}

		public string PhoneticName
		{
			get
			{
				return m_PhoneticName;
			}
			set
			{
				m_PhoneticName = value;
			}
		}

		public string OfficeLocation
		{
			get
			{
				return m_OfficeLocation;
			}
			set
			{
				m_OfficeLocation = value;
			}
		}

		public string PhoneticNameStyle
		{
			get
			{
				return m_PhoneticNameStyle;
			}
			set
			{
				m_PhoneticNameStyle = value;
			}
		}

		public OrganizationItem()
		{
		}
	}
}
