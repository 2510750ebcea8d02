/*
 * Orders Contact objects by the string GetPortraitName yields for each, compared with the current
 * culture's rules, ascending when SortMode is ASC and reversed otherwise.
 */
using System;
using System.Collections.Generic;
namespace quameVik.CoreFoundation
{
	public partial class ContactComparer : IComparer<Contact>
	{
		private SortMode m_SortMode;

		public SortMode SortMode
		{
			get
			{
				return m_SortMode;
			}
			set
			{
				m_SortMode = value;
			}
		}

		public ContactComparer(SortMode mode)
		{
			SortMode = mode;
		}

		public int Compare(Contact objX, Contact objY)
		{
			int result = string.Compare(GetPortraitName(objX), GetPortraitName(objY), StringComparison.CurrentCulture);
			if (SortMode == SortMode.ASC)
			{
				return result;
			}
			// Any mode besides ASC negates, so Ann versus Bob turns positive and Bob sorts first.
			return -result;
		}
	}
}
