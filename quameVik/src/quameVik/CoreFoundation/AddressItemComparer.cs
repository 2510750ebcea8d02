/*
 * IComparer for AddressItem whose Compare returns zero for any pair, ranking all items as equal.
 */
using System.Collections.Generic;
using System.Diagnostics;
namespace quameVik.CoreFoundation
{
	public class AddressItemComparer : IComparer<AddressItem>
	{
		[DebuggerNonUserCode]
		public AddressItemComparer()
		{
		}

		public int Compare(AddressItem x, AddressItem y)
		{
			return 0;
		}
	}
}
