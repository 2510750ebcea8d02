using System.Collections.Generic;
using System.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
	/// <summary>
	/// A contact as the call records and the call window see it: its name and numbers.
	/// </summary>
	public class PhoneContact : Contact
	{
		public string Name
		{
			get { return DisplayName; }
			set { DisplayName = value; }
		}

		public List<string> PhoneNumbers
		{
			get { return PhoneItems.Select(x => x.Value).ToList(); }
		}
	}
}
