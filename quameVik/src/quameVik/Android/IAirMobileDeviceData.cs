using System;
using System.Collections.Generic;
using quameVik.Android;

using System.Windows.Forms;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    /// <summary>
    /// 手持设备数据.
    /// </summary>
    public interface IAirMobileDeviceData
    {
        /// <summary>
        /// 链接附近的设备(发起通信链接).
        /// </summary>
        void LinkLANVnc(AirDevice dev);

        /// <summary>
        /// 链接远程设备 (发起通信链接).
        /// </summary>
        /// <param name="dev">设备.</param>
        void LinkDevice(AirDevice dev);

        /// <summary>
        /// 链接远程设备 (发起通信链接).包含额外的类型.
        /// </summary>
        /// <param name="dev">设备.</param>
        /// <param name="linkType">链接类型,如视频备份</param>
        void LinkDevice(AirDevice dev,AirLinkDeviceType linkType);

        /// <summary>
        /// 电脑向手机发送当前和手机连接的状态和数据
        /// </summary>
        /// <param name="dev">手机设备</param>
        string SendAirCloudConnectStatus(AirDevice dev);

        //webserver从手机获取UTS(上次更新时间)
        AirCloudUTS GetUTSFromPhone(AirDevice dev);

        /// <summary>
        /// 从手机获取增量图片和视频的信息
        /// </summary>
        string AskList(AirDevice dev, Int64 lngPhotoLTS, Int64 lngVideoLTS);

        /// <summary>
        /// 向手机发送当前备份文件的状态
        /// </summary>
        string SendFileStatus(AirDevice dev, string filePath, Int32 intProgress, Int32 intTotal);

        //更新LTS,仅备份成功才更新
        string UpdateLTS(AirDevice dev, bool isBackupSuccess);

        /// <summary>
        /// 取消备份
        /// </summary>
        string CancelBackup(AirDevice dev);

        /// <summary>
        /// 从设备上下载文件.
        /// </summary>
        DownloadFileFromPhoneState DownloadFile(AirDevice dev, string filePath,
            string urlDownload, out System.Net.WebHeaderCollection header, AirFileArgs args, ref System.Net.HttpWebRequest wbRequest,
            EventHandler<AirFileArgs> callback);
        /// <summary>
        /// 备份过程中向手机发送确认信息,用于是否能接收备份信息
        /// </summary>
        /// <param name="dev">手机唯一标记</param>
        bool SendAirCloudHeartBeat(AirDevice dev);

        /// <summary>
        /// 获取没上传的目录
        /// </summary>
        ExecuteResult GetDirUploadState(string strPath);

        /// <summary>
        /// 向守护进程发送需要合成的补丁路径
        /// </summary>
        ExecuteResult ApplyFilePatch(string strFileOnPhone, string strPatch);
        /// <summary>
        /// 批量移动文件夹或文件
        /// </summary>
        /// <param name="strSourceParentPath">源父路径</param>
        /// <param name="strTargetPath">目的文件夹路径</param>
        /// <param name="lstSourceFileNames">源文件名</param>
        /// <param name="lstSourceDirs">源文件夹名</param>         
        /// <param name="lstUris">内置文件发送时的Uri</param>
        /// <param name="lstChildUris">内置文件发送时的ChildUri</param>
        /// <param name="strDuris">内置文件发送时的Duris</param>
        /// <param name="strDchildUris">内置文件发送时的Dchilduris</param>
        ExecuteResult MoveFileTo(string strSourceParentPath, string strTargetPath, List<string> lstSourceFileNames, List<string> lstSourceDirs, List<string> lstUris,
            List<string> lstChildUris, string strDuris, string strDchildUris, bool blnDeleteSource);

        /// <summary>
        /// 从手机获取相册
        /// </summary>
        List<AndroidPhotoLibrary> GetPhotoLibrariesFromDeamonByProvider(bool blnRefresh);

        /// <summary>
        /// 从设备上发送日志.
        /// </summary>
        void SendLog(AirDevice dev, int intFeedbackID);

        /// <summary>
        /// 电脑ping手机服务
        /// </summary>
        bool PingPhone(AirDevice dev);
    }
}
