/*
 * Contact field for instant messaging that adds an IMType and a free-text IMCustom string to
 * ContactItem's label and value.
 */
namespace quameVik.CoreFoundation
{
	public class IMItem : ContactItem
	{
		private IMType m_IMType;

		private string m_IMCustom;

		public IMType IMType
		{
			get
			{
				return m_IMType;
			}
			set
			{
				m_IMType = value;
			}
		}

		public string IMCustom
		{
			get
			{
				return m_IMCustom;
			}
			set
			{
				m_IMCustom = value;
			}
		}

		public IMItem()
		{
		}
	}
}
