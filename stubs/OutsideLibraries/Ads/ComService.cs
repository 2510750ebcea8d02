// Stand-in for the ad service: it serves no ads, so the list stays empty; the ad that is shown is
// kept as the control sets it.
using System.Collections.Generic;

namespace quameVik.Android
{
	public class ComService
	{
		public static ComService Instance { get; } = new ComService();

		public List<AirStoreConfig> quameVik_Advertisements { get; } = new List<AirStoreConfig>();

		public AirStoreConfig quameVik_ActiveAdvertisement { get; set; }
	}
}
