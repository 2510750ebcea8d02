/*
 * Bundles the results of parsing a resource table (the package array, the flags-offset array and
 * the table chunk) and hands each back through getters as the same references it was given.
 */
using Microsoft.VisualBasic.CompilerServices;
namespace quameVik.Android
{
	public class ARSCData
	{
		private ResPackage[] _packages;
		private FlagsOffset[] _flagsOffsets;
		private ResTable _resTable;
		
		public ARSCData(ResPackage[] packages, FlagsOffset[] flagsOffsets, ResTable resTable)
		{
			this._packages = packages;
			this._flagsOffsets = flagsOffsets;
			this._resTable = resTable;
		}
		
		public FlagsOffset[] getFlagsOffsets()
		{
			return this._flagsOffsets;
		}
		
		public ResPackage[] getPackages()
		{
			return this._packages;
		}
		
		/// <summary>
		/// Returns element 0, so an empty array throws IndexOutOfRangeException and a null array
		/// throws NullReferenceException.
		/// </summary>
		public ResPackage getOnePackage()
		{
			return this._packages[0];
		}
		
		public ResTable getResTable()
		{
			return this._resTable;
		}
	} // end of class ARSCData
} // end of namespace quameVik.Android
