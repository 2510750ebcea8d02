using quameVik.Android;
using quameVik.CoreFoundation;



namespace quameVik.Android
{
    /// <summary>
    /// 操作手机上保存的AirCloud信息,目前有云空间备份,视频备份
    /// </summary>
    public interface IAirCloudSettingFile
    {
        /// <summary>
        /// 从手机或电脑上获取当前AirCloud的LTS值信息
        /// </summary>
        AirCloudLTS GetLTS(out JsonObject joContents, string settingsFile);

        //从手机上获取当前自动备份的设置
        AirCloudBackupFileInfo GetLastFileInfo(string settingsFile);

        //获取VideoBackup目录
        string GetAirCloudBackupPath(AirDevice dev);
    }
}
