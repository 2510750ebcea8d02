/*
 * Declares enums for the wireless side of the client: root and socket results, push and
 * long-connection states, mouse actions, a flat list of message types, and AirModelKey, a large
 * set of numeric keys that the region headings mark as statistics and log keys. AirModelKey groups
 * keys by page or feature: each group has a base ending in 0000, such as 3050000 for file
 * transfer, and its actions count up from base + 1. The enums carry no logic; their numbers only
 * matter where they are stored, sent or compared.
 */
using System.Windows.Forms;
using NLog;
using System.Windows.Forms.Design;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
	/// <summary>
	/// Unknow is -1, so default(AirRootState) is NotRooted rather than Unknow; an unset field reads
	/// as not rooted.
	/// </summary>
	public enum AirRootState
	{
		Unknow = -1,
		NotRooted = 0,
		Rooted = 1,
		Websocket = 2,
		ADB = 3
	}

	/// <summary>
	/// Zero is Failed, so an unset result reads as a failure; no member has the value -3, and
	/// casting -3 gives an unnamed value.
	/// </summary>
	public enum AirSocketResult
	{
		PermissionDenied = -4,
		InvalidPhone = -2, //phone not exsit in the network
		NotEnoughSpace = -1,//not enough space in SD card
		Failed = 0,
		Success = 1,
		Verify = 2,
		Cancel = 3,
		Trust = 4
	}

	/// <summary>
	/// 空投过程中的消息
	/// </summary>
	public enum AirPushState
	{
		/// <summary>
		/// Values start at 1, so default(AirPushState) is 0 and has no name.
		/// </summary>
		PreSend = 1, //发送中
		SendSuccess = 2,
		SendFailed = 3,
		RecvSuceess = 4,
		DecryptSuccess = 5,
		DecryptFail = 6
	}

	/// <summary>
	/// 发送网盘成功的状态
	/// </summary>
	public enum AirServerResultCode
	{
		/// <summary>
		/// Success and Failed are 1 and -1; the JWT codes sit in the 40001 to 40004 range, two for
		/// JwtToken and two for JwtRefreshToken.
		/// </summary>
		Success = 1,
		Failed = -1,

		/// <summary>
		/// jtoken
		/// </summary>
		JwtTokenError = 40001,
		JwtTokenExpired = 40002,
		JwtRefreshTokenExpired = 40003,
		JwtRefreshTokenError = 40004
	}

	/// <summary>
	/// 长连接状态
	/// </summary>
	public enum AirPushConnectState
	{
		NotConnected = 0,
		Connecting = 1,
		/// <summary>
		/// Members after Connecting take implicit values: ReConnecting 2, ManualReConnecting 3,
		/// Connected 4, ManualReConnectingFail 5.
		/// </summary>
		ReConnecting,
		ManualReConnecting,
		Connected ,
		ManualReConnectingFail
	}

	/// <summary>
	/// All is 0 and the default; Release and Beta are 1 and 2, and the enum is not Flags, so All is
	/// not their combination.
	/// </summary>
	public enum AirNotifyBetaType
	{
		All = 0,
		Release = 1,
		Beta = 2
	}

	public enum AirMouseAction
	{
		/// <summary>
		/// None is 3, not 0, so default(AirMouseAction) is Down.
		/// </summary>
		Down = 0,
		Up = 1,
		Click = 2,
		None = 3
	}

	public enum AirMsgType
	{
		/// <summary>
		/// Values run without gaps from 0 to 113 plus Unknown at -1; default(AirMsgType) is
		/// UserLoginFailed, not Unknown.
		/// </summary>
		Unknown = -1,
		UserLoginFailed = 0,
		UserLoginCanNotAnalysisData = 1,
		UserLoginReturnErrorCode = 2,
		UserLoginSuccess = 3,
		UserLoginAccountDoesnotExist = 4,
		UserLoginPasswordIsNotCorrect = 5,
		UserLoginTokenInvalid = 6,
		UserLoginFailedCountNimiety = 7,
		UserLoginMaintenance = 8,
		UserLoginVersionIsLow = 9,
		UnsupportTwoStepAuth = 10,
		/// <summary>
		/// Code outside this enum that writes CallState gets the CallState enum type of the same
		/// namespace, so this member is reached as AirMsgType.CallState.
		/// </summary>
		CallState = 11,
		DeviceGetSocketAddress = 12,
		DeviceGetSocketAddressFaild = 13,
		DeviceCanNotAnalysisData = 14,
		DeviceConnecting = 15,
		DeviceMatchSuccess = 16,
		DeviceAuthSuccess = 17,
		DeviceAdd = 18,
		DeviceRemoved = 19,
		DeviceAirdroidUpdated = 20,
		CheckAllDeviceStatus = 21,
		Knockout = 22,
		PasswordChanged = 23,
		Logout = 24,
		SocketDisconnect = 25,
		SocketDisconnectRetry = 26,
		SocketNotify = 27,
		SocketStatus = 28,
		AutoReconnectFailed = 29,
		WebSocketListenSuccess = 30,
		WebSocketListenFail = 31,
		NetworkDisconnected = 32,
		ReConnecting = 33,
		ShowReConnectingForm = 34,
		SocketSmsRevice = 35,
		SocketSmsStartToSend = 36,
		SocketSmsSending = 37,
		SocketSmsSendSucceed = 38,
		SocketSmsSendFaild = 39,
		SocketSmsDeleteSucceed = 40,
		SocketSmsDeleteFaild = 41,
		RegisterFailed = 42,
		RegisterInterfaceAstrict = 43,
		RegisterVerificationCodeEfficacy = 44,
		RegisterVerificationCodeFailed = 45,
		RegisterEmailEmpty = 46,
		RegisterEmailExist = 47,
		RegisterEmailFormatFailed = 48,
		RegisterNickMecism = 49,
		RegisterInvalidNickname = 50,
		RegisterPasswordEmpty = 51,
		RegisterPasswordFormatFailed = 52,
		RegisterPasswordVerificationFailed = 53,
		RegisterCanNotAnalysisData = 54,
		RegisterReturnErrorCode = 55,
		RegisterSuccess = 56,
		RegisterMaintenance = 57,
		HelperNotification = 58,
		LoadContactSuccess = 59,
		LoadContactFail = 60,
		TextMessage = 61,
		CloudDownload = 62,
		TrustTransfer = 63,
		NotificationNotSupport = 64,
		DeviceNameChanged = 65,
		StartRefreshDevices = 66,
		EndRefreshDevices = 67,
		DataFlowInsufficient = 68,
		VeryfyFileTransfer = 69,
		VerifyFriendFileTransfer = 70,
		FriendRefresh = 71,
		AddFriend = 72,
		RespAddFriend = 73,
		NewFriend = 74,
		FriendToRemove = 75,
		RemoveFriend = 76,
		FromFriend = 77,
		FromMy = 78,
		SendFriendRespFail = 79,
		RemoveFriendFailed = 80,
		SendFriendRespSuccess = 81,
		Unbind = 82,
		SendByEmail = 83,
		NoFriend = 84,
		Nearby = 85,
		Friends = 86,
		HomePage = 87,
		FullScreenChanged = 88,
		UpdateClipboard = 89,
		SystemNotification = 90,
		AirMirrorWebSocketClosed = 91,
		StartAirCloudBackup = 92,
		AutoStartAirCloudBackup = 93,
		CancelAirCloudBackup = 94,
		AutoCancelAirCloudBackup = 95,
		PCConfigChanged = 96,
		PermissionDeny = 97,
		SendSMSDenied = 98,
		ReadSMSDenied = 99,
		ReadCallLogDenied = 100,
		ReadContactDenied = 101,
		DeleteCallLogDenied = 102,
		UploadDenied = 103,
		DownloadDenied = 104,
		DeleteSMSThreadDenied = 105,
		ReadFileDenied = 106,
		/// <summary>
		/// These numbers differ from the same-named AirServerResultCode members (JwtTokenExpired is
		/// 40002 there, 107 here), so converting between the two enums needs a name lookup, not a
		/// cast.
		/// </summary>
		JwtTokenExpired = 107,
		JwtTokenError = 108,
		RefreshJwtToken = 109,
		UploadFailed = 110,
		DownloadFailed = 111,
		VDSInit = 112,
		ShowUpgradeLog = 113
	}

	public enum AirNearbyDevicesChangedEventType
	{
		Add = 0,
		Remove = 1
	}

	public enum AirNearbyDevicesErrorEventType
	{
		/// <summary>
		/// InstallBonjourSetupSuccess is 5, after the four failure or manual-install codes 0 to 4.
		/// </summary>
		NoExistBonjourSetup = 0,
		InstallFailureBonjourSetup = 1,
		StartFailureBonjourService = 2,
		ChangingFailureBonjourServiceStartMode = 3,
		ManualInstallBonjour = 4,
		InstallBonjourSetupSuccess = 5
	}

	public enum AirNickNameCode
	{
		Success = 1,
		/// <summary>
		/// Only 1 and -4 are named; any other code cast to this enum has no name.
		/// </summary>
		InvalidNickName = -4
	}

	public enum AirNotifyState
	{
		/// <summary>
		/// ServerSync is 0, so an unset AirNotifyState reads as ServerSync rather than Add or
		/// Delete.
		/// </summary>
		ServerSync = 0,
		Add = 1,
		Delete = 2
	}

	public enum AirPayFromType
	{
		/// <summary>
		/// Values run 501 to 507, so default(AirPayFromType) is 0 and has no name.
		/// </summary>
		SingleFileOverSize = 501,
		DataFlowNotEnough = 502,
		UpgradeInUserCenter = 503,
		RenewInUserCenter = 504,
		TransferFolder = 505,
		SNSPage = 506,
		VideoBackup = 507
	}

	public enum AirRotateResultStatus
	{
		/// <summary>
		/// FormatError is 5 while 3 and 4 are unnamed; Default 0 is distinct from both Success 1
		/// and Failed -1.
		/// </summary>
		Default = 0,
		Success = 1,
		Failed = -1,
		FileNotExisted = 2,
		FormatError = 5
	}

	public enum AirSendPubKeyState
	{
		/// <summary>
		/// Failed is 2, not 0, so an unset field of this type is neither Success nor Failed.
		/// </summary>
		Success = 1,
		Failed = 2
	}

	public enum AirTcpState
	{
		/// <summary>
		/// Connecting is 0, so an unset AirTcpState reads as Connecting rather than None (-1).
		/// </summary>
		Error = -2,
		None = -1,
		Connecting = 0,
		Open = 1,
		Closing = 2,
		Closed = 3
	}

	public enum AirTpType
	{
		/// <summary>
		/// Names are lowercase, so ToString gives "facebook" and a case-sensitive Enum.Parse needs
		/// the same casing.
		/// </summary>
		facebook = 0,
		google = 1,
		twitter = 2,
		account = 3,
		token = 4
	}

	public enum AirTransferVerifyState
	{
		/// <summary>
		/// Default 0 is the unset value; the other six states run 1 to 6.
		/// </summary>
		Default = 0,
		Need = 1,
		Allow = 2,
		Deny = 3,
		Ignore = 4,
		CancelBySender = 5,
		Retry = 6
	}

	public enum AirWakeupStatus
	{
		None = 0,
		Success = 1,
		/// <summary>
		/// NoSubCount is -10000, far from the other two values, so it is not part of any small
		/// range of codes.
		/// </summary>
		NoSubCount = -10000
	}

	public enum AirModelKey
	{
		/// <summary>
		/// SpecialLog (-9999) and None (0) lie outside every group; values 1 to 9 are system-level
		/// keys and the grouped keys start at 3000000.
		/// </summary>
		SpecialLog = -9999,
		None = 0,

		#region 登陆,长连接等系统级表示的KEY
		/// <summary>
		/// System-level keys stay far below the page groups, so a check such as key &gt;= 3000000
		/// separates the two kinds.
		/// </summary>
		AirSokcetLogin = 1,
		AirSocketReconnect=2,
		AirSocketDeviceLink=3,
		AirSocketRecvPush = 4,
		AirSocketFile=5,
		/// <summary>
		/// 6 is unused between AirSocketFile 5 and ADB 7.
		/// </summary>
		ADB=7,
		ADBAirMirror=8,
		AirMirrorRecords=9,
		#endregion


		#region Act统计专用
		//NoActionEvent
		NotActionEvent=3000000,
		//AirDevice.NearbyDeviceCount
		NearbyDeviceCount=3000001,
		/// <summary>
		/// Keys in this group run 3000000 to 3000007 with no gaps.
		/// </summary>
		ResponseAddFriendResult=3000002,
		IEVersion=3000003,
		AirMirrorUseTime=3000004,
		ScreenshotUseTime=3000005,
		AirMirrorDisconnectUseTime=3000006,
		ScreenshotDisconnectUseTime=3000007,
		#endregion


		#region 登陆页
		/// <summary>
		/// 登陆Key
		/// </summary> 
		Login = 3010000,

		/// <summary>
		/// 引导
		/// </summary>
		LoginGuide = 3010001,

		/// <summary>
		/// 重连
		/// </summary>
		AirSocketReConnecting = 3010002,

		/// <summary>
		/// Login group: base 3010000 with three follow-up keys, 3010001 to 3010003.
		/// </summary>
		AirSocketReConnectingNoHint = 3010003,
		#endregion


		#region 通知:系统隔层
		/// <summary>
		/// 通知框
		/// </summary>
		PopupNotification = 3020000,
		/// <summary>
		/// PopupNotification 3020000 is the base of this group and the popup actions follow from
		/// 3020001.
		/// </summary>
		CloseSMS = 3020001,
		ReplySMS = 3020002,
		DeleteSMS = 3020003,
		SendSMSFromNotification = 3020004,
		CloseCall = 3020005,
		AcceptCall = 3020006,
		MuteCall = 3020007,
		DeclineCall = 3020008,
		DeclineAndReply = 3020009,
		CloseMissedCall = 3020010,
		CloseNotification = 3020011,
		GotoAirMirrorFromNotificatin = 3020012,
		DeclineAndReplySMS = 3020013,
		QuickAction = 3020014,
		SendDeclineSMS = 3020015,
		/// <summary>
		/// Dismiss掉该条通知，且同应用的下一条不再弹出
		/// </summary>
		NotifyDismissAction = 3020016,

		/// <summary>
		/// Dismiss掉该条通知，且该应用通知以后不在手机上弹出
		/// </summary>
		NotifyBlockAction = 3020017,

		//检测通知框主
		ShowAlert = 3020018,
		/// <summary>
		/// The Show keys 3020018 to 3020023 continue the same group after the popup actions.
		/// </summary>
		ShowNotification = 3020019,
		ShowSMS = 3020020,
		ShowCall = 3020021,
		ShowNotificationWithAction = 3020022,
		ShowMissedCall = 3020023,

		/// <summary>
		/// Call outcomes have their own keys apart from the actions: AcceptCall is 3020006 while
		/// AcceptCallSuccess is 3020024.
		/// </summary>
		AcceptCallSuccess = 3020024,
		MuteCallSuccess = 3020025,
		DeclineCallSuccess = 3020026,
		AllowAddFriend=3020027,
		DenyAddFriend=3020028,
		CloseFriendVerify=3020029,

		SendReply=3020030,

		SendReplyStatus=3020031,

		DoubleClickToSMS = 3020032,
		#endregion


		#region 消息中心
		/// <summary>
		/// 消息中心
		/// </summary>
		MessageCenter = 3030000,
		/// <summary>
		/// Message-centre keys run 3030000 to 3030003.
		/// </summary>
		PhoneConnectFailureGuide = 3030001,

		TopMenuSilentMode = 3030002,
		TopMenuShowFloatingForm = 3030003,
		#endregion


		#region 个人中心
		/// <summary>
		/// 个人中心
		/// </summary>
		UserCenter = 3040000,
		/// <summary>
		/// User-centre keys run 3040000 to 3040009.
		/// </summary>
		ManageAccount = 3040001,

		GoPremium = 3040002,
		BuyQuata = 3040003,

		AddDevice = 3040004,
		EditAvatar = 3040005,


		GotoAirMirrorFromUserCenter = 3040006,
		UnBindDevice = 3040007,
		/// <summary>
		/// 取消自动续费
		/// </summary>
		CancelRecurrentPay = 3040008,
		/// <summary>
		/// 编辑资料
		/// </summary>
		ChangeNickNameInUserCenter=3040009,
		#endregion


		#region 文件传输
		/// <summary>
		/// 文件传输
		/// </summary>
		FileTransfer = 3050000,
		/// <summary>
		/// File-transfer group is the largest: base 3050000 with actions 3050001 to 3050069, all
		/// contiguous.
		/// </summary>
		SendFile = 3050001,
		SendFolder = 3050002,

		DeleteTransferRecords = 3050003,
		OpenFolder = 3050004,
		RetryTransfer = 3050005,
		DownloadCloudFile = 3050006,

		CancelTransfer = 3050007,

		Neibourhood = 3050008,

		AddDeviceToFriend = 3050009,

		/// <summary>
		/// Friends, HomePage, AddFriend and Nearby also exist in AirMsgType with small numbers (86,
		/// 87, 72, 85), so the two enums cannot be cast into each other.
		/// </summary>
		Friends = 3050010,

		AddToFriend = 3050011,

		DragAnDrop = 3050012,

		SendText = 3050013,

		UploadCloud = 3050014,
		RetryUploadCloud = 3050015,

		SendScreenShot=3050016,

		AllowTransfer = 3050017,

		DenyTransfer = 3050018,

		TrustTransfer= 3050019,

		DoubleClickRecord = 3050020,

		MyDevice=3050021,
		/// <summary>
		/// AddFriend 3050022, AddToFriend 3050011 and AddDeviceToFriend 3050009 are three distinct
		/// keys.
		/// </summary>
		AddFriend=3050022,
		RemoveFriend=3050023,
		RemoveAllTransferRecords=3050024,
		CancelRemoveTransferRecords=3050025,
		FolderTransferPromote=3050026,
		ShowSNS=3050027,
		BuyPremium=3050028,
		SingleFileOverSize=3050029,

		//通过邮箱发送
		SendFileByEmail = 3050030,

		AddAttachment=3050031,
		SendEmail=3050032,
		CancelSendEmail=3050033,
		NewEmail=3050034,
		AddAttachmentDragAndDrop=3050035,

		RightMenuClick = 3050036,
		HomePage = 3050037,
		FacebookInHomePage = 3050038,
		GoogleInHomePage = 3050039,
		TwitterInHomePage = 3050040,
		SelectRecentTransfer = 3050041,
		RemoveRecentTransfer = 3050042,
		AddFriendInTransferHistory = 3050043,
		FacebookInNoNearby = 3050044,
		GoogleInNoNearby = 3050045,
		TwitterInNoNearby = 3050046,
		AddFriendInNoFriend = 3050047,
		AddFriendInFriendListView = 3050048,
		ChangeNickName = 3050049,
		SaveNickName = 3050050,
		SkipChangeNickName = 3050051,
		ShowMoreTransferRecord = 3050052,
		CloseSearchGuide = 3050053,
		ConfertAddFriend = 3050054,
		CancelAddFriend = 3050055,
		SearchNearbyDevice = 3050056,
		SearchFriends = 3050057,
		ChangeFriendRemark = 3050058,
		ClickSendButtong = 3050059,
		SendLog = 3050060,
		ClickStartAirMirror = 3050061,
		AirIMESelected = 3050062,
		AirMirrorSelected = 3050063,
		ClickSendClipBoard = 3050064,
		ClickGetClipBoard = 3050065,
		RetrySendClipBoard = 3050066,
		RetryGetClipBoard = 3050067,
		ClickAirCloud = 3050068,
		ClickFileManagement = 3050069,
		#endregion


		#region 短信
		/// <summary>
		/// 短信
		/// </summary>
		SMS = 3060000,
		/// <summary>
		/// SMS keys run 3060000 to 3060008.
		/// </summary>
		NewSMS = 3060001,
		DeleteSMSGroup = 3060002,
		AddEmotion = 3060003,
		SendSMS = 3060004,
		SendGroupSMS = 3060005,
		DeleteBatchSMS = 3060006,
		SearchSMS = 3060007,
		RetrySendSMS=3060008,
		#endregion


		#region 逻记
		/// <summary>
		/// 通话记录
		/// </summary>
		CallHistory = 3070000,
		/// <summary>
		/// Call-history keys run 3070000 to 3070004.
		/// </summary>
		AllCalls = 3070001,
		MissedCalls = 3070002,
		DeleteCall = 3070003,
		NewSMSFromCallHistroy = 3070004,
		#endregion


		#region 联系人
		/// <summary>
		/// 联系人
		/// </summary>
		Contact = 3080000,
		NewSMSFromContact = 3080001,
		SearchContact = 3080002,
		#endregion


		#region 通知记录
		/// <summary>
		/// 通知记录
		/// </summary>
		Notification = 3090000,
		AllNotifications = 3090001,

		BlackList = 3090002,

		DeleteNotification = 3090003,
		DeleteAllNotifications = 3090004,

		/// <summary>
		/// 添加到黑名单
		/// </summary>
		AddToBlackList = 3090005,

		/// <summary>
		/// 从黑名单移除
		/// </summary>
		RemoveFromBlackList = 3090006,
		/// <summary>
		/// Notification-record keys run to 3090012; SysNotification 3090007 starts the
		/// system-notification keys that follow.
		/// </summary>
		SysNotification = 3090007,
		PassFriendVerifyInSysNotification = 3090008,
		DenyFriendVerifyInSysNotification = 3090009,

		ClickSysNotificationURL = 3090010,

		RemoveSysNotification = 3090011,

		//清除全部未读消息
		ClearAllUnreadNotification = 3090012,
		#endregion


		#region 远程控制
		/// <summary>
		/// 远程控制
		/// </summary>
		AirMirror = 3100000,
		/// <summary>
		/// ScreenShot 3100001 and ScreenShotCapture 3100051 are different keys; the block from
		/// 3100050 repeats AirMirror action names with a ScreenShot prefix.
		/// </summary>
		ScreenShot = 3100001,
		SaveScreenShotAs = 3100002,
		OpenScreenShotFolder = 3100003,
		PressHome = 3100004,
		PressMenu = 3100005,
		PressBack = 3100006,
		/// <summary>
		/// 3100007 is unused; SwitchInput is 3100008.
		/// </summary>
		SwitchInput = 3100008,
		/// <summary>
		/// 不支持远程操控
		/// </summary>
		NotSupportAirMirror = 3100009,

		StillTryAirMirror = 3100010,
		NoLongerShowNotSupportAirMirror = 3100011,
		/// <summary>
		/// 不支持本设备空投
		/// </summary>
		NotSupportDevice=3100020,
		/// <summary>
		/// After 3100011 the numbering jumps to 3100020, 3100021 and then 3100030, leaving 3100012
		/// to 3100019 and 3100022 to 3100029 unused.
		/// </summary>
		PressTaskList = 3100021,
		NormalModelAirMirror = 3100030,
		FullModelAirMirror = 3100031,
		FullEscExit = 3100032,
		FullRightTopExit = 3100033,
		AirMirrorCloseHint = 3100034,

		AirMirrorCloseHintNoHint = 3100035,

		AirMirrorCloseHintKeepAlive = 3100036,
		AirMirrorCloseHintDirectClose = 3100037,
		AirMirrorShowGuide = 3100038,
		AirMirrorUseNotRoot = 3100039,

		//录屏开始
		AirMirrorRecordsBegin = 3100040,
		AirMirrorRecordsSuccess = 3100041,
		AirMirrorRecordsFailure = 3100042,

		AirMirrorMoveToNewWindow = 3100043,
		AirMirrorMoveToMainWindow = 3100044,
		AirMirrorMore = 3100045,
		AirMirrorSwithResolution = 3100046,
		AirMirrorRotateScreen = 3100047,
		AirMirrorOpenRecords = 3100048,
		AirMirrorCopyToPaste = 3100049,

		/// <summary>
		/// The ScreenShot keys run 3100050 to 3100067 contiguously.
		/// </summary>
		AirMirrorToScreenShot = 3100050,
		ScreenShotCapture = 3100051,
		ScreenShotSaveCaptureAs = 3100052,
		ScreenShotOpenCaptureFolder = 3100053,
		ScreenShotRecordsBegin = 3100054,
		ScreenShotRecordsSuccess = 3100055,
		ScreenShotRecordsFailure = 3100056,
		ScreenShotMore = 3100057,
		ScreenShotSwithResolution = 3100058,
		ScreenShotRotateScreen = 3100059,
		ScreenShotOpenRecords = 3100060,
		ScreenShotCopyToPaste = 3100061,

		NormalModelScreenShot = 3100062,
		FullModelScreenShot = 3100063,
		ScreenShotFullEscExit = 3100064,
		ScreenShotFullRightTopExit = 3100065,
		ScreenShotCloseHintKeepAlive = 3100066,
		ScreenShotCloseHintDirectClose = 3100067,
		#endregion


		/// <summary>
		/// 账户与设置页
		/// </summary>
		Store0 = 3110000,


		/// <summary>
		/// USB直连页
		/// </summary>
		Store1 = 3120000,


		/// <summary>
		/// 登录网站页
		/// </summary>
		AutoLoginWeb = 3130000,

		#region 反馈
		/// <summary>
		/// 反馈
		/// </summary>
		Feedback = 3140000,
		FeedbackHelperUrl=3140001,
		FeedbackUploadPic = 3140002,
		FeedbackUploadPicFail = 3140003,
		FeedbackUploadLog = 3140004,
		FeedbackSubmit = 3140005,
		FeedbackClose = 3140006,
		FeedbackContinue = 3140007,
		FeedbackDeletePic = 3140008,
		FeedbackSuccHelperUrl=3140009,
		FeedbackUploadLogFail=3140010,
		/// <summary>
		/// FeedbackOtherUrl is 3141000, out of step with its neighbours; the keys after it resume
		/// at 3140011 and 3140012.
		/// </summary>
		FeedbackOtherUrl = 3141000,
		FeedbackComfirmUploadPic=3140011,
		FeedbackRetryTransfer = 3140012,
		#endregion


		#region 设置
		/// <summary>
		/// 设置
		/// </summary>
		Setting = 3150000,
		AutoStart = 3150001,
		NoDisturb = 3150002,
		EnableSound = 3150003,
		ShowUnreadNumber = 3150004,
		GotoAirMirrorWhenClickOnNotification = 3150005,
		AutoCloseSMS = 3150006,
		ContactDisplayOrder = 3150007,
		ContactSortOrder=3150008,
		ActionWhenTransferFail=3150009,

		//通知自动关闭秒数
		AutoCloseNotification = 3150011,
		/// <summary>
		/// Setting keys skip 3150010 and 3150015; AutoCloseNotification is 3150011 and
		/// CloseAirMirrorType 3150016.
		/// </summary>
		TrustedDeviceList = 3150012,
		FullScreenNoDisturb = 3150013,
		DontShowSMSContent = 3150014,
		CloseAirMirrorType = 3150016,
		ClipboardSync = 3150017,
		ClearAllNotificationPops = 3150018,
		/// <summary>
		/// 开启拼写检查
		/// </summary>
		EnableSpellCheck = 3150019,
		#endregion


		#region 解锁界面
		/// <summary>
		/// 解锁界面
		/// </summary>
		Unlock = 3160000,
		#endregion


		#region 附近可以使用的设备
		/// <summary>
		/// 附近可以使用的设备
		/// </summary>
		Nearby = 3170000,
		#endregion


		#region 系统托盘菜单
		/// <summary>
		/// 系统托盘菜单
		/// </summary>
		ContextMenu = 3180000,
		ShowMainWindow = 3180001,
		GoToWeb = 3180002,
		SilentMode = 3180003,
		Logout = 3180004,
		ShowFeedBackFromMenu = 3180005,
		CheckForUpdate = 3180006,
		Exit = 3180007,
		ShowFloatingForm = 3180008,
		#endregion


		/// <summary>
		/// 开启通知引导和权限引导
		/// </summary>
		OpenNotifyGuidance = 3190000,
		/// <summary>
		/// This pair (3190000, 3190001) sits outside any region but keeps the group-base pattern.
		/// </summary>
		OpenNotifyGuidanceNoHint=3190001,


		#region 悬浮窗事件
		/// <summary>
		/// 悬浮窗事件
		/// </summary>
		FloatingForm = 3200000,
		/// <summary>
		/// Floating-window keys run 3200001 to 3200030 without gaps.
		/// </summary>
		DropFileInFloatingButton = 3200001,
		DropFileInFloatingForm = 3200002,
		BrowseFileInFloatingForm = 3200003,
		GotoAirMirrorFromFloatingForm = 3200004,
		CancelTransferInFloatingForm = 3200005,
		AddNearbyDeviceToFriendInFloatingForm = 3200006,
		AddFriendFromFloatingForm = 3200007,
		RemoveNotificationInFloatingForm = 3200008,
		DoubleClickMyDevice = 3200009,
		DoubleClickNearbyDevice = 3200010,
		DoubleClickFriend = 3200011,
		DoubleClickNotification = 3200012,

		SingleClickFloatingButton = 3200013,
		DoubleClickFloatingButton = 3200014,

		GotoSMSFromFloatingForm = 3200015,
		GotoCallHistoryFromFloatingForm = 3200016,
		GotoNotificationFromFloatingForm = 3200017,
		GotoMsgCenterFromFloatingForm = 3200018,
		GotoSettingFromFloatingButton = 3200019,
		CloseFloatingButton = 3200020,
		KeepFloatingButtonTopMose = 3200021,
		SetTransparency = 3200022,
		SetSilentMode = 3200023,
		GotoSettingFromFloatingForm =3200024,
		CloseFloatingForm = 3200025,
		MyDeviceInFloatingFrom = 3200026,
		NearbyDeviceInFloatingForm = 3200027,
		FriendsInFloatingForm = 3200028,
		NotificationInFloatingForm = 3200029,
		GotoUserCenterFromFloatingForm = 3200030,
		#endregion


		#region USB连接向导
		/// <summary>
		/// USB连接不成功
		/// </summary>
		USBConnection=3210000,
		
		/// <summary>
		/// USB-guide keys run 3210001 to 3210009.
		/// </summary>
		CloseUSBConnectionForm=3210001,
		ReinstallDriver=3210002,
		ShowDebugModeGuideInBriefGuide=3210003,
		ShowDebugModeGuideInConnectFail=3210004,
		ADBAuthGuide=3210005,
		ShowFeedbackInUSBConnectFailed=3210006,
		RetryADBConnect=3210007,
		/// <summary>
		/// 重新下载驱动
		/// </summary>
		ReDownloadDriver=3210008,
		HasEnableDebugmode = 3210009,
		#endregion


		#region AirCloud
		/// <summary>
		/// 云备份
		/// </summary>
		AirCloud=3230000,
		/// <summary>
		/// AirCloud keys run 3230001 to 3230011; 3220000 is used by AirIME further down.
		/// </summary>
		BackupNow=3230001,
		AirCloudSettingComplete=3230002,
		AirCloudSkipSetting=3230003,
		StartBackup=3230004,
		CancelBackup=3230005,
		ContinueBackup=3230006,
		ComfirmCancelBackup=3230007,
		CloseCacelBackup=3230008,
		OpenBackupFolder=3230009,
		VideoBackupGoPremium=3230010,
		VideoBackupUpgrade=3230011,  
		#endregion

		#region 其它事件
		/// <summary>
		/// 其他事件
		/// </summary>
		Other = 3990000,
		/// <summary>
		/// Declaration order is not numeric order: this group (3990000) comes before AirIME
		/// 3220000, Games 3240000 and the file groups, so anything that sorts keys by value will
		/// not follow source order.
		/// </summary>
		DataFlowNotEnoughPromote=3990001,
		ChangeSize=3990002,
		NoDeviceGuide=3990003,
		EnableAutoCloseEmoji=3990004,
		//提示刷新jtoken
		RefreshJToken = 3990005,
		#endregion

		#region AirIME
		/// <summary>
		/// AirIME 3220000 fills the gap between the USB guide (3210000) and AirCloud (3230000).
		/// </summary>
		AirIME = 3220000,
		AirIMEUsbSetting = 3220001,
		AirIMEManual = 3220002,
		AirIMEHowOpen = 3220003,
		AirIMENotFound = 3220004,
		AirIMEConnectFailureRetry = 3220005,
		AirIMEClose = 3220006,
		AirIMECloseWhenOpend = 3220007,
		AirIMESelectOtherIME = 3220008,
		AirIMEEmoji = 3220009,
		AirIMEReconnect = 3220010,
		#endregion

		#region 游戏
		/// <summary>
		/// 3250000 and 3270000 are not used as group bases; file management is 3260000 and photos
		/// 3280000.
		/// </summary>
		Games = 3240000, 
		#endregion
		
		#region 文件
		/// <summary>
        /// 文件管理
        /// </summary>
		FileManagement = 3260000, 

		FileManagementRoot = 3260001,

		SearchResult = 3260002,

		MyFavourite = 3260003,

		UDisk = 3260004,

		FileSystem = 3260005,

		SystemFile = 3260006,

		SDCard = 3260007,

		ExtSDCard = 3260008,

		GoUp = 3260009,

		DetailView = 3260010,

		IconView = 3260011,

		SearchFile = 3260012,

		/// <summary>
		/// 3260013 is unused; CopyPath is 3260014.
		/// </summary>
		CopyPath = 3260014,

		PasteFromPC = 3260015,

		DownloadFromPhone = 3260016,

		NewFolder = 3260017,

		Copy = 3260018,

		Cut = 3260019,

		Paste = 3260020,

		Rename = 3260021,

		Delete = 3260022,

		TextEditor = 3260023,

		ImageViewer = 3260024,

		AddToFavourite = 3260025,

		RemoveFromFavourite = 3260026,

		RefreshFolder = 3260027,

		UploadToPhone = 3260028,

		OpenFile = 3260029,

		DeleteInImageViewer = 3260030,

		DownFromPhoneInImageViewer = 3260031,

		ClickPhotoLibrary = 3260032,

		ClickTransferList = 3260033,
		#endregion 文件
		
		#region 图片图集
        PhotoManagement = 3280000,


		PhotoRotateLeft = 3280001,


		PhotoRotateRight = 3280002,

		PhotoViewPrev = 3280003,

		PhotoViewNext = 3280004,

		PhotoViewZoonIn = 3280005,

		PhotoViewZoomOut = 3280006,

		PhotoViewRealSize = 3280007,

		PhotoViewSuiteSize = 3280008,

		PhotoViewExit = 3280009,

		PhotoDetailView = 3280010,

		PhotoIconView = 3280011,

		PhotoViewRotateLeft = 3280012,

		PhotoViewSave = 3280013,

		/// <summary>
		/// Photo keys that match a file-management action reuse its offset: PhotoDownloadFromPhone
		/// 3280016 pairs with DownloadFromPhone 3260016, and the same holds for 22 (delete), 24
		/// (image viewer), 27 (refresh) and 28 (upload).
		/// </summary>
		PhotoDownloadFromPhone = 3280016,

		PhotoDelete = 3280022,

		PhotoImageViewer = 3280024,

		PhotoRefreshFolder = 3280027,
		PhotoUploadToPhone = 3280028,
		#endregion 图片图集

		#region 传输中心
		/// <summary>
        /// 传输中心
        /// </summary>
		TransferList = 3290000,
		/// <summary>
		/// Transfer-centre keys run 3290001 to 3290007.
		/// </summary>
		StartTransfer = 3290001,
		StopTransfer = 3290002,
		RemoveTransfer = 3290003,
		StartTransferRow = 3290004,
		RestartTransferRow = 3290005,
		StopTransferRow = 3290006,
		RemoveTransferRow = 3290007,
		#endregion

		#region Keys the client and the log name
		/// <summary>
		/// Nothing is another name for None.
		/// </summary>
		Nothing = None,
		/// <summary>
		/// Nothing shares 0 with None, so a switch cannot list both; the keys from Air2PC run
		/// 3300000 to 3300005, the highest group base.
		/// </summary>
		Air2PC = 3300000,
		ExtraScreen = 3300001,
		VideoCam = 3300002,
		AppNotify = 3300003,
		ImageDownloadPath = 3300004,
		FileDownloadPath = 3300005,
		#endregion
	}
}
