/*
 * Declares enums for Android media and media-store kinds, ringtone roles, video location, battery
 * health and charging status, daemon and APK install results, phone downloads, offline-transfer
 * choices, batch file outcomes and unread-message kinds.
 */
namespace quameVik.Android
{
	public enum AndroidMediaTypes
	{
		Unknown = -1,
		App = 0,
		Music = 1,
		/// <summary>
		/// Members after Music take implicit values 2 to 16, ending with MusicToneNotify = 16; the
		/// combined music roles are separate values, not bit flags.
		/// </summary>
		Ringtone,
		NotifyRing,
		AlarmRing,
		Video,
		EBook,
		Photo,
		Contact,
		Sms,
		MusicTone,
		MusicNotify,
		MusicAlarm,
		MusicAlarmTone,
		MusicAlarmNotify,
		MusicAlarmNotifyTone,
		MusicToneNotify
	}

	public enum AndroidMediaStore
	{
		apk = 0,
		audio = 1,
		image = 2,
		video = 3,
		file = 4
	}

	public enum AndroidMusicRingtoneType
	{
		None = 0,
		Ringtone = 1,
		Notification = 2,
		Alarm = 3
	}

	public enum AndroidVideoLocation
	{
		OTHER = 0,
		CAMERA = 1
	}

	public enum AndroidBatteryHealth
	{
		/// <summary>
		/// Both battery enums start at 1, so 0 has no name; Unknown is 1 in each.
		/// </summary>
		Unknown = 1,
		Good = 2,
		Overheat = 3,
		Cold = 4,
		OverVoltage = 5,
		UnspecifiedFailure = 6
	}

	public enum AndroidBatteryStatus
	{
		Unknown = 1,
		Charging = 2,
		Discharging = 3,
		NotCharging = 4,
		Full = 5
	}

	public enum AndroidDaemonInstallState
	{
		Error = -1,
		NeedInstall = 0,
		NotNeedInstall = 1
	}

	public enum AndroidInstallResultEnum
	{
		/// <summary>
		/// InstallFail is -1 and InstallSucess 0; positive values 1 to 6 name specific outcomes.
		/// </summary>
		InstallFail = -1,
		InstallSucess = 0,
		UpLoadAPKFail = 1,
		Insufficient_storage = 2,
		LoaclAPKFileNoExist = 3,
		NoCertificates = 4,
		Already_Exists = 5,
		Update_Incompatible = 6
	}

	public enum DownloadFileFromPhoneState
	{
		None = 0,
		Success = 1,
		DownloadFailed = 2,
		SaveFailed = 3
	}

	public enum FileSendFailureDisposeType
	{
		AskUseOffLine = 0,   //提示询问用户是否使用离线传输
		AutoUseOffLine = 1,  //自动使用离线传输
		NoUseOffLine = 2     //不使用离线传输
	}
	/// <summary>
	/// 文件管理 批量操作的最终状态
	/// </summary>
	public enum FileManagementStatStatus
	{
		/// <summary>
		/// 传输过程中失败
		/// </summary>
		FailInTransfer,
		/// <summary>
		/// 成功
		/// </summary>
		Success,
		/// <summary>
		/// 取消
		/// </summary>
		Cancel,
		/// <summary>
		/// 还没开始少许,如设备状态等问题导致
		/// </summary>
		NotStarted
	}

	public enum AirUnreadMsgType
	{
		/// <summary>
		/// Implicit values 0 to 4: File 0, SMS 1, Notification 2, Calllog 3, SystemNotification 4.
		/// </summary>
		File,
		SMS,
		Notification,
		Calllog,
		SystemNotification,
	}
}
