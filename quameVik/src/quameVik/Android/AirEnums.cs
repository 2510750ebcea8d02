using System.Windows.Forms;

namespace quameVik.Android
{
	/// <summary>
	/// quameVik 传输类型
	/// </summary>
	public enum AirTargetType
	{
		/// <summary>
		/// 普通的图片或文件
		/// </summary>
		Common =0 ,
		/// <summary>
		/// 手机图片
		/// </summary>
		Avatar=1,

		/// <summary>
		/// 反馈拍照
		/// </summary>
		Feedback=2,


		/// <summary>
		/// Several members share a value: File and Common are both 0, FolderStart and Avatar both
		/// 1, FolderTransfer and Feedback both 2. A switch cannot list both names of a pair, and
		/// ToString may return either one.
		/// </summary>
		Unknow=-1,

		/// <summary>
		/// 文件,相当于0
		/// </summary>
		File = 0,


		/// <summary>
		/// 文件夹开始,过滤掉传输信息
		/// </summary>
		FolderStart=1,

		/// <summary>
		/// 文件夹传输
		/// </summary>
		FolderTransfer=2,


		/// <summary>
		/// 文件夹结束
		/// </summary>
		FolderEnd=3,

		/// <summary>
		/// 出来的消息是文本
		/// </summary>
		Text=4,

		/// <summary>
		/// 验证信息
		/// </summary>
		Verify=5,

		/// <summary>
		/// Batch, like Text, Verify and Event, has a value used by no other member.
		/// </summary>
		Batch = 6,

		/// <summary>
		/// 事件消息
		/// </summary>
		Event = 7,
	}

	public enum AirTransferFrom
	{
		Nearby = 1,
		Friend = 2,
		/// <summary>
		/// Transfer is 0 and therefore the default, even though it is listed third.
		/// </summary>
		Transfer = 0,
		Notification = 3,
		Email = 4,
		LogFile= 5,
		Home=6,
		Feedback=7
	}
}
