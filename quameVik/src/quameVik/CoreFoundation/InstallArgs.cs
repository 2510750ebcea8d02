using System;

namespace quameVik.CoreFoundation
{
	/// <summary>
	/// Identifies one transfer task; the transfer lists find a task's row by this object.
	/// </summary>
	public class InstallArgs : EventArgs
	{
		public long AppId { get; set; }
	}
}
