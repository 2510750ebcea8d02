/*
 * Event data describing a connected device: its DeviceType, its ConnectionType and the device
 * itself as an untyped object, which must be cast to a concrete type before its own members can be
 * used.
 */
using System;
namespace quameVik.CoreFoundation
{
	public class DeviceConnectArgs : EventArgs
	{
		private DeviceType m_DeviceType;

		private ConnectionType m_ConnectionType;

		private object m_Device;

		public DeviceType DeviceType
		{
			get
			{
				return m_DeviceType;
			}
			set
			{
				m_DeviceType = value;
			}
		}

		public ConnectionType ConnectionType
		{
			get
			{
				return m_ConnectionType;
			}
			set
			{
				m_ConnectionType = value;
			}
		}

		public object Device
		{
			get
			{
				return m_Device;
			}
			set
			{
				m_Device = value;
			}
		}

		public DeviceConnectArgs()
		{
		}
	}
}
