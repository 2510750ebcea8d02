using System.Linq;
using quameVik.Android;

namespace quameVik.Android
{
	/// <summary>
	/// A message received from a device. PID identifies this message and PIDSrc the one it came
	/// from. PType carries the message type as a string rather than an enum.
	/// </summary>
	public interface IAirMsg
	{
		/// <summary>
    	/// 当前ID
		/// </summary>
    	string PID { get; set; }
    	
		/// <summary>
    	/// 消息源ID 
		/// </summary>
    	string PIDSrc { get; set; }

		/// <summary>
    	/// IP地址 (from.ip)
		/// </summary>
    	string From { get; set; }

		/// <summary>
    	/// 来自的设备 
		/// </summary>
		AirDevice Device { get; set; }
		
		/// <summary>
    	/// 消息类型
		/// </summary>
    	string PType {get;set;}
	}
}
