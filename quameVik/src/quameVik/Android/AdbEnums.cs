/*
 * Declares enums for Android devices reached over ADB and USB: connection states, file-type masks
 * and kinds, import categories, call kinds and states, and numeric status codes for data gathering
 * and long-running tasks.
 */
using System;

namespace quameVik.Android
{
	/// <summary>
	/// Values are implicit from 0 in declaration order (auth 0, Offline 1, Online 2), so inserting
	/// a member shifts every later number.
	/// </summary>
	public enum AndroidDeviceState
	{
		auth,
		Offline,
		Online,
		unauthorized,
		Unknown,
		Recovery,

		BootLoader,
		Download,
		RepeatConnect,
		OpenUsbDebug,
		DaemonFailture,
		NotHasDaemon,
		NotHostTransport,
		Disconnected,
		AdbSockError,

		// The states of a phone on the USB connection page.
		RegularConnection,
		AirConnection,
		InstallDriver,
		QRCodeConnection,
		AirOK,
		USBDebugging,

		// Not yet handled by the USB connection page.
		None
	}

	/// <summary>
	/// Despite Flags, the type values overlap as bits: Socket 0xC000 contains Directory 0x4000 and
	/// Regular 0x8000, so HasFlag(Directory) is true for a socket; compare mode &amp; 0xF000 for
	/// equality instead.
	/// </summary>
	[Flags]
	public enum AndroidFileMode
	{
		UNKNOWN = 0,

		// these are masks.
		Socket          = unchecked(0xC000),
		SymbolicLink    = unchecked(0xA000),
		Regular         = unchecked(0x8000),
		Block           = unchecked(0x6000),
		Directory       = unchecked(0x4000),
		Character       = unchecked(0x2000),
		FIFO            = unchecked(0x1000)
	}

	public enum AndroidFileTypes
	{
		File,
		Directory,
		DirectoryLink,
		Block,
		Character,
		Link,
		Socket,
		FIFO,
		Other
	}

	[Flags]
	public enum AndroidImportMode
	{
		Music = 1,
		Photo = 2,
		Video = 4,
		File = 8
	}

	[Flags]
	public enum CallType
	{
		/// <summary>
		/// AllCall may refer to members declared after it; it evaluates to 1 | 2 | 4 = 7.
		/// </summary>
		AllCall = EnterCall | OutCall | MissCall,
		EnterCall = 1,
		OutCall = 2,
		MissCall = 4,

		// Other names of the same kinds.
		CLT_INCOMING = EnterCall,
		/// <summary>
		/// Each alias shares its counterpart's value, so one switch cannot list both OutCall and
		/// CLT_OUTGOING.
		/// </summary>
		CLT_OUTGOING = OutCall,
		CLT_MISSED_INCOMING = MissCall,
		Missed = MissCall
	}

	public enum CallState
	{
		Normal = 0,
		Call = 1,
		Answer = 2
	}

	public enum DataGatherStatus
	{
		NONE_DEVICE_SUMMARY = -7,
		DEVICE_OFFLINE = -6,
		DAEMON_INSTALL_FAIL = -5,
		DRIVER_NO_FOUND = -4,
		NONE_DEVICE = -3,
		DRIVER_INSTALL_FAIL = -2,
		UNKNOW = -1,
		SUCCESS = 0
	}

	public enum ExceptionStatus
	{
		StartedStatus = 1,
		CompletedStatus = 2,
		WorkingStatus = 3,
		DownloadedStatus = 4,
		Installing = 7,
		InstalledStatus = 5,
		GainingDriverFiles = 6,
		None = 0,
		AbortStatus = -1,
		FileIsNotExistStatus = -2,
		FileCannotWriteData = -3,
		FileCannotReadData = -4,
		FailtureStatus = -5,
		DownloadFailed = -6, //http client 下载失败
		ERROR_ELEVATION_REQUIRED = 740, //执行需要管理员权限
	}
}
