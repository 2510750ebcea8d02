/*
 * IComparer for IMItem whose Compare returns zero for any pair, so all rank equal.
 */
using System.Collections.Generic;
using System.Diagnostics;
namespace quameVik.CoreFoundation
{
	public class IMItemComparer : IComparer<IMItem>
	{
		[DebuggerNonUserCode]
		public IMItemComparer()
		{
		}

		public int Compare(IMItem x, IMItem y)
		{
			return 0;
		}
	}
}
