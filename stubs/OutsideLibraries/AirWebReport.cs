// Stand-in for the statistics server's report calls (analytics): it sends nothing.
using System.Collections.Generic;

namespace quameVik.Android
{
	public class AirWebReport
	{
		public void ReportAirPhoneCall<T>(string accountId, List<T> states)
		{
		}
	}
}
