namespace quameVik.CoreFoundation
{
	/// <summary>
	/// A contact field that carries a label such as "home" or "work".
	/// </summary>
	public class LabelItem : SubItem
	{
		private string m_Label;

		public string Label
		{
			get
			{
				return m_Label;
			}
			set
			{
				m_Label = value;
			}
		}
	}
}
