using quameVik.Android;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// The name order the contact views use.
	/// </summary>
	public static class SurnameNameOrderInfo
	{
		public static SurnameNameOrderType OrderType { get; set; }
	}
}
