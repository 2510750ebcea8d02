/*
 * A sort direction with two values, ASC and DESC, in that order.
 */
namespace quameVik.CoreFoundation
{
	public enum SortMode
	{
		ASC,
		DESC
	}
}
