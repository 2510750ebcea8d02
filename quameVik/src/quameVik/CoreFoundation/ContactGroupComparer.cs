/*
 * IComparer for ContactGroup whose Compare returns zero for any pair, ranking all groups as equal.
 */
using System.Collections.Generic;
using System.Diagnostics;
namespace quameVik.CoreFoundation
{
	public class ContactGroupComparer : IComparer<ContactGroup>
	{
		[DebuggerNonUserCode]
		public ContactGroupComparer()
		{
		}

		public int Compare(ContactGroup x, ContactGroup y)
		{
			return 0;
		}
	}
}
