/*
 * Orders ContactItem values by Label with current-culture string.Compare; a null item throws on
 * reading Label.
 */
using System.Collections.Generic;
using System.Diagnostics;
namespace quameVik.CoreFoundation
{
	public class ContactItemComparer : IComparer<ContactItem>
	{
		[DebuggerNonUserCode]
		public ContactItemComparer()
		{
		}

		public int Compare(ContactItem x, ContactItem y)
		{
			return string.Compare(x.Label, y.Label);
		}
	}
}
