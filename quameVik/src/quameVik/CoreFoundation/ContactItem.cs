/*
 * Contact field that adds a free string Value to the inherited LabelItem members.
 */
namespace quameVik.CoreFoundation
{
	public class ContactItem : LabelItem
	{
		private string m_Value;

		public string Value
		{
			get
			{
				return m_Value;
			}
			set
			{
				m_Value = value;
			}
		}

		public ContactItem()
		{
		}
	}
}
