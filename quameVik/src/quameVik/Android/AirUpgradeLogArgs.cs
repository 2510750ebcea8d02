/*
 * Event arguments pairing a string Path with integer Width and Height, none validated.
 */
using System;

namespace quameVik.Android
{
	/// <summary>
	/// 升级log事件的参数类型.
	/// </summary>
	public class AirUpgradeLogArgs : EventArgs
	{
		public int Width{ get; set;}

		public int Height{get ; set;}

		public string Path{get;set;}
	}
}
