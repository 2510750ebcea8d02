// Stand-in for the ad service's entry (an ad of the store): its id, its picture and the address a
// click opens.
namespace quameVik.Android
{
	public class AirStoreConfig
	{
		public string ID { get; set; }

		public string ImgUrl { get; set; }

		public string ImgClickUrl { get; set; }
	}
}
