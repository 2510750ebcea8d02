using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Linq;
using System.Net;
using Newtonsoft.Json.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android;

/// <summary>
/// One phone of the signed-in account. Its details come from the server; every job asks the
/// phone itself through the device's AirSocket. It is also the phone's storage (IAirFileSystem)
/// and its data service (IAirMobileDeviceData, which acts on the device it is given).
/// </summary>
public partial class AirDevice : IAirFileSystem, IAirMobileDeviceData, IAirCloudSettingFile
{
    public string SerialNumber { get; set; }

    public string DeviceID
    {
        get => mDeviceID ?? SerialNumber;
        set => mDeviceID = value;
    }

    private string mDeviceID;

    public string ID => DeviceID;

    public string Key => SerialNumber;

    public string PrimaryKey => SerialNumber;

    public string Name { get; set; }

    public string NickName { get; set; }

    public string UserName { get; set; }

    /// <summary>
    /// The model name. Typed object so that callers may pass it on as text or bind late.
    /// </summary>
    public object Model { get; set; }

    public string OSVersion { get; set; }

    public string MModelKey => Model?.ToString();

    public string IP { get; set; }

    public string AppVersion { get; set; }

    public bool IsDummyDevice { get; set; }

    public AirTransferFrom deviceFrom { get; set; }

    public bool CanSendFiles { get; set; } = true;

    public int ManualGroup { get; set; }

    public bool IsAddFriend { get; set; }

    public AirDeviceType DeviceType { get; set; }

    public string AccountIDEX { get; set; }

    public string UserHeadImageURLEx { get; set; } = string.Empty;

    public AirDeviceAuthority Authority { get; set; }

    public bool IsAndroid => true;

    public bool IsApple => false;

    public bool IsPhone => true;

    public bool IsMainDevice { get; set; }

    public bool IsLogin { get; set; }

    public int UnreadMsgCount { get; set; }

    public AndroidDevice Airdroid => new AndroidDevice { SerialNumber = SerialNumber };

    public AndroidDevice AirIphone => null;

    public AirSocket AirSocket { get; set; }

    public AirSocket CurrentConnection => AirSocket;

    public AirCloud CloudItem { get; set; } = new AirCloud();

    public int BackupProgress { get; set; }

    public bool Show_FS { get; set; }

    public event Action<AirBackupEventArgs> CloudRecover;

    /// <summary>
    /// Raised with this device as sender when the contacts have been read.
    /// </summary>
    public event EventHandler<AirEventArgs> OnLoadComplete;

    /// <summary>
    /// Takes the details the server gives for the phone.
    /// </summary>
    public void Load(JObject jo)
    {
        SerialNumber = (string)jo["serial"];
        Name = (string)jo["name"];
        NickName = (string)jo["nick"] ?? Name;
        UserName = (string)jo["account"];
        Model = (string)jo["model"];
        OSVersion = (string)jo["os"];
        IP = (string)jo["ip"];
        AppVersion = (string)jo["appVersion"];
        IsMainDevice = (bool?)jo["main"] ?? false;
        IsLogin = (bool?)jo["online"] ?? true;
        Authority = (AirDeviceAuthority)((int?)jo["authority"] ?? 0);
    }

    private JToken Ask(string cmd, object body = null)
    {
        return AirSocket.Request(cmd, body);
    }

    // Files.

    /// <summary>
    /// The entries of a folder on the phone: name, dir, size, time (ms since 1970).
    /// </summary>
    public JArray GetFolder(string path)
    {
        return (JArray)Ask("list", new { path });
    }

    public byte[] DownloadFile(string path)
    {
        return AirSocket.RequestBytes("file", path);
    }

    public void DownloadFile(string path, string localFile)
    {
        File.WriteAllBytes(localFile, DownloadFile(path));
    }

    public void UploadFile(string localFile, string path)
    {
        AirSocket.RequestBytes("upload", path, File.ReadAllBytes(localFile));
    }

    public void RenameFile(string path, string newName)
    {
        MoveFile(path, Path.GetDirectoryName(path).Replace('\\', '/') + "/" + newName);
    }

    // SMS: the JSON texts that AirSMSGroup and AirSMSMessageResult parse.

    public string GetSMSGroups()
    {
        return Ask("smsgroups").ToString();
    }

    public string GetSMSMessages(int groupID)
    {
        return Ask("smsmessages", new { groupID }).ToString();
    }

    /// <summary>
    /// Sends a text into a conversation; gives back the id of the send task.
    /// </summary>
    public string SendSMS(int groupID, string content)
    {
        return (string)Ask("sendsms", new { groupID, content })["taskId"];
    }

    /// <summary>
    /// Sends a text to a number; gives back the conversation it went into (a new one when the number had none).
    /// </summary>
    public int SendSMS(string number, string content)
    {
        return (int)Ask("sendsms", new { number, content })["GroupID"];
    }

    /// <summary>
    /// Deletes the given messages of a conversation, or the whole conversation when ids is null.
    /// </summary>
    public bool DeleteSMS(int groupID, IEnumerable<int> ids = null)
    {
        return Succeeded(() => Ask("deletesms", new { groupID, ids }));
    }

    /// <summary>
    /// The conversations whose contact, and those whose messages, hold the text.
    /// </summary>
    public AirSMSSearchGroupResult SearchSMS(string text)
    {
        JToken jo = Ask("searchsms", new { text });
        return AirSMSSearchGroupResult.Convert(this, jo["groups"].ToString(), jo["sms"].ToString());
    }

    // Contacts.

    /// <summary>
    /// The phone's contacts by id, read from the phone on first use and again by GetContacts.
    /// </summary>
    public Dictionary<string, Contact> Contacts
    {
        get
        {
            if (mContacts == null)
            {
                GetContacts();
            }

            return mContacts;
        }
    }

    private Dictionary<string, Contact> mContacts;

    public JArray GetContacts()
    {
        JArray contacts = (JArray)Ask("contacts");
        ReadContacts(contacts);
        OnLoadComplete?.Invoke(this, new AirEventArgs(contacts) { Device = this });
        return contacts;
    }

    /// <summary>
    /// Adds (no "id") or changes a contact; gives back its id.
    /// </summary>
    public string SaveContact(JObject contact)
    {
        string id = (string)Ask("savecontact", contact)["id"];
        AirSocket.DeviceController.RaiseContactAdded(this, contact);
        return id;
    }

    public bool DeleteContact(string id)
    {
        return Succeeded(() => Ask("deletecontact", new { id }));
    }

    // Calls.

    /// <summary>
    /// The newest calls, pageCount of them (before a time when given, in ms since 1970).
    /// </summary>
    public JArray GetCalls(int pageCount, long before = 0)
    {
        return (JArray)Ask("calllog", new { count = pageCount, before });
    }

    public bool DeleteCalls(bool isAll, string id)
    {
        return Succeeded(() => Ask("deletecall", new { all = isAll, id }));
    }

    /// <summary>
    /// The newest calls, pageCount of them, each with its device and the contact that has its number.
    /// </summary>
    public CallLog GetCallLog(int pageCount)
    {
        return ToCallLog(GetCalls(pageCount));
    }

    /// <summary>
    /// The calls before the given time (pageCount of them, newest first), or null when there are none.
    /// The phone number is that of the call the caller removed; the page holds every number.
    /// </summary>
    public CallLog GetCallInfoById(string phone, int pageCount, DateTime before)
    {
        CallLog log = ToCallLog(GetCalls(pageCount, new DateTimeOffset(before).ToUnixTimeMilliseconds()));
        return log.CallInfos.Count == 0 ? null : log;
    }

    public IEnumerable<CallInfo> GetCallInfos(CallLog log)
    {
        return log.CallInfos;
    }

    /// <summary>
    /// Deletes the one call from the phone, whichever list (all or missed) showed it.
    /// </summary>
    public bool DeletedCallInfo(bool isAllRecord, CallInfo info)
    {
        return DeleteCalls(false, info.Id);
    }

    private CallLog ToCallLog(JArray calls)
    {
        CallLog log = CallLog.Parse(calls);
        log.CallInfos.ForEach(FillCallInfo);
        return log;
    }

    internal void FillCallInfo(CallInfo info)
    {
        info.Device = this;
        foreach (Contact con in Contacts.Values)
        {
            PhoneItem item = con.Numbers.FirstOrDefault(n => n.Number == info.PhoneNumber);
            if (item != null)
            {
                info.ContactId = con.Id;
                info.Name = con.DisplayName;
                info.PhoneContact = con as PhoneContact;
                info.PsMngrType = item.Label;
                return;
            }
        }
    }

    private void ReadContacts(JArray contacts)
    {
        mContacts = contacts.ToDictionary(c => (string)c["id"], c => (Contact)new PhoneContact
        {
            Id = (string)c["id"],
            DisplayName = (string)c["full_name"],
            FullName = (string)c["full_name"],
            FirstName = (string)c["first_name"],
            LastName = (string)c["last_name"],
            PicPath = (string)c["pic_path"],
            CtctInfoMain = (string)c["phone_items"]?.FirstOrDefault()?["value"],
            PhoneItems = (c["phone_items"] ?? new JArray()).Select(i => (ContactItem)new PhoneItem { Label = (string)i["label"], Value = (string)i["value"] }).ToList(),
            EmailItems = (c["email_items"] ?? new JArray()).Select(i => new ContactItem { Label = (string)i["label"], Value = (string)i["value"] }).ToList(),
            AddressItems = (c["address_items"] ?? new JArray()).Select(a => new AddressItem { Label = (string)a["label"], Region = (string)a["region"], City = (string)a["city"], Country = (string)a["country"] }).ToList(),
            Groups = (c["groups"] ?? new JArray()).Select(g => new ContactGroup { GroupID = (string)g["group_id"], name = (string)g["name"] }).ToList()
        });
    }

    // Notifications, clipboard, mirroring, input.

    public List<AirNotify> GetNotifications()
    {
        return Ask("notifications").ToObject<List<AirNotify>>();
    }

    public bool DeleteNotification(string id)
    {
        return Succeeded(() => Ask("deletenotification", new { id }));
    }

    public void SendClipboard(string text)
    {
        Ask("clipboard", new { text });
    }

    public Image GetScreenshot()
    {
        return Image.FromStream(new MemoryStream(AirSocket.RequestBytes("screen", null)));
    }

    /// <summary>
    /// A key or touch on the mirrored screen: kind "key" (code) or "touch" (x, y, action).
    /// </summary>
    public void SendInput(string kind, int x, int y, int code)
    {
        Ask("input", new { kind, x, y, code });
    }

    public AirErrorCode SetAirIme(AirIMECmdType cmd)
    {
        return Switch("ime", (int)cmd);
    }

    /// <summary>
    /// Asks the phone to start (true) or stop sending its sound to the mirror.
    /// </summary>
    public AirErrorCode SetListening(bool on)
    {
        return Switch("listen", on ? 1 : 2);
    }

    /// <summary>
    /// Switches a service of the phone on (1) or off (2): Failed when the phone refuses or is out of reach.
    /// </summary>
    private AirErrorCode Switch(string what, int cmd)
    {
        return Succeeded(() => Ask(what, new { cmd })) ? AirErrorCode.Success : AirErrorCode.Failed;
    }

    private static bool Succeeded(Action act)
    {
        try
        {
            act();
            return true;
        }
        catch (Exception ex) when (ex is InvalidOperationException || ex is WebException)
        {
            return false;
        }
    }

    private JObject Stat(string path)
    {
        return (JObject)Ask("stat", new { path });
    }

    internal void RaiseCloudRecover(AirBackupEventArgs e)
    {
        CloudRecover?.Invoke(e);
    }

    public override string ToString()
    {
        return NickName ?? SerialNumber;
    }

    // IAirFileSystem: paths on the phone's storage.

    public bool FileExists(string strFileName)
    {
        JObject st = Stat(strFileName);
        return (bool)st["exists"] && !(bool)st["dir"];
    }

    public bool DirectoryExists(string strFileName)
    {
        JObject st = Stat(strFileName);
        return (bool)st["exists"] && (bool)st["dir"];
    }

    public bool IsTheSameFile(string strFileName, long lngFileSize, long lngModifyTime)
    {
        JObject st = Stat(strFileName);
        return (bool)st["exists"] && (long)st["size"] == lngFileSize && (long)st["time"] / 1000 == lngModifyTime / 1000;
    }

    public bool IsTheSameFile(string strFileName, long lngFileSize)
    {
        JObject st = Stat(strFileName);
        return (bool)st["exists"] && (long)st["size"] == lngFileSize;
    }

    public void WriteText(string strFileName, string strText)
    {
        AirSocket.RequestBytes("upload", strFileName, System.Text.Encoding.UTF8.GetBytes(strText));
    }

    public void Delete(string strFileName)
    {
        Ask("delete", new { path = strFileName });
    }

    public void MoveFile(string strSourceFileName, string strTargetFileName)
    {
        Ask("move", new { path = strSourceFileName, to = strTargetFileName });
    }

    public void ChangeFileLastWriteTime(string strSourceFileName, long lngLastWirteTimeSeconds)
    {
        Ask("touch", new { path = strSourceFileName, time = lngLastWirteTimeSeconds * 1000 });
    }

    public string GetFileHash(string strFileName, bool blnCanClip)
    {
        return GetFileHash(strFileName, blnCanClip ? 1024 * 1024 : 0);
    }

    public string GetFileHash(string strFileName, long lngLength)
    {
        return (string)Ask("hash", new { path = strFileName, length = lngLength })["md5"];
    }

    public void CreateDirectory(string strPath)
    {
        Ask("mkdir", new { path = strPath });
    }

    public string[] GetFileSystemEntries(string strPath)
    {
        return GetFolder(strPath).Select(e => strPath.TrimEnd('/') + "/" + (string)e["name"]).ToArray();
    }

    public long GetFileSize(string strPath)
    {
        return (long)Stat(strPath)["size"];
    }

    public long GetFileModifyTime(string strPath)
    {
        return (long)Stat(strPath)["time"];
    }

    public string ReadAllFile(string strFileName)
    {
        return System.Text.Encoding.UTF8.GetString(DownloadFile(strFileName));
    }

    // IAirMobileDeviceData: each call goes to the device it is given.

    public void LinkLANVnc(AirDevice dev)
    {
        dev.Ask("link", new { lan = true });
    }

    public void LinkDevice(AirDevice dev)
    {
        dev.Ask("link", new { lan = false });
    }

    public void LinkDevice(AirDevice dev, AirLinkDeviceType linkType)
    {
        dev.Ask("link", new { lan = false, type = linkType.ToString() });
    }

    public string SendAirCloudConnectStatus(AirDevice dev)
    {
        return dev.Ask("cloud", new { status = "connected" }).ToString();
    }

    public AirCloudUTS GetUTSFromPhone(AirDevice dev)
    {
        return dev.Ask("uts").ToObject<AirCloudUTS>();
    }

    public string AskList(AirDevice dev, long lngPhotoLTS, long lngVideoLTS)
    {
        return dev.Ask("asklist", new { photo = lngPhotoLTS, video = lngVideoLTS }).ToString();
    }

    public string SendFileStatus(AirDevice dev, string filePath, int intProgress, int intTotal)
    {
        dev.BackupProgress = intTotal == 0 ? 0 : intProgress * 100 / intTotal;
        return dev.Ask("filestatus", new { path = filePath, progress = intProgress, total = intTotal }).ToString();
    }

    public string UpdateLTS(AirDevice dev, bool isBackupSuccess)
    {
        return dev.Ask("updatelts", new { success = isBackupSuccess }).ToString();
    }

    public string CancelBackup(AirDevice dev)
    {
        dev.CloudItem.IsCancel = true;
        return dev.Ask("cloud", new { cancel = true }).ToString();
    }

    /// <summary>
    /// Saves the phone's file (filePath on the phone, or urlDownload when given) into args.Path.
    /// </summary>
    public DownloadFileFromPhoneState DownloadFile(AirDevice dev, string filePath, string urlDownload, out WebHeaderCollection header,
        AirFileArgs args, ref HttpWebRequest wbRequest, EventHandler<AirFileArgs> callback)
    {
        header = null;
        wbRequest = (HttpWebRequest)WebRequest.Create(urlDownload ?? dev.AirSocket.ServerUrl + dev.AirSocket.PhonePath("file") + "?path=" + Uri.EscapeDataString(filePath));
        byte[] data;
        try
        {
            using WebResponse resp = wbRequest.GetResponse();
            header = resp.Headers;
            using MemoryStream ms = new MemoryStream();
            resp.GetResponseStream().CopyTo(ms);
            data = ms.ToArray();
        }
        catch (WebException)
        {
            return DownloadFileFromPhoneState.DownloadFailed;
        }

        try
        {
            File.WriteAllBytes(args.Path, data);
        }
        catch (IOException)
        {
            return DownloadFileFromPhoneState.SaveFailed;
        }

        args.SourceDevice = dev;
        callback?.Invoke(dev, args);
        return DownloadFileFromPhoneState.Success;
    }

    public bool SendAirCloudHeartBeat(AirDevice dev)
    {
        return PingPhone(dev);
    }

    public ExecuteResult GetDirUploadState(string strPath)
    {
        return Result(() => Ask("list", new { path = strPath }));
    }

    public ExecuteResult ApplyFilePatch(string strFileOnPhone, string strPatch)
    {
        return Result(() => Ask("patch", new { path = strFileOnPhone, patch = strPatch }));
    }

    public ExecuteResult MoveFileTo(string strSourceParentPath, string strTargetPath, List<string> lstSourceFileNames, List<string> lstSourceDirs,
        List<string> lstUris, List<string> lstChildUris, string strDuris, string strDchildUris, bool blnDeleteSource)
    {
        return Result(() =>
        {
            foreach (string name in lstSourceFileNames.Concat(lstSourceDirs ?? new List<string>()))
            {
                Ask(blnDeleteSource ? "move" : "copy", new { path = strSourceParentPath.TrimEnd('/') + "/" + name, to = strTargetPath.TrimEnd('/') + "/" + name });
            }

            return null;
        });
    }

    public List<AndroidPhotoLibrary> GetPhotoLibrariesFromDeamonByProvider(bool blnRefresh)
    {
        return Ask("albums").ToObject<List<AndroidPhotoLibrary>>();
    }

    public void SendLog(AirDevice dev, int intFeedbackID)
    {
        dev.Ask("sendlog", new { feedback = intFeedbackID });
    }

    public bool PingPhone(AirDevice dev)
    {
        return Succeeded(() => dev.Ask("ping"));
    }

    // IAirCloudSettingFile: the AirCloud settings file kept on the phone's storage.

    public AirCloudLTS GetLTS(out JsonObject joContents, string settingsFile)
    {
        joContents = new JsonParser(ReadAllFile(settingsFile)).ParseObject();
        return new AirCloudLTS { PhotoLTS = joContents["photo"].AsLong, VideoLTS = joContents["video"].AsLong };
    }

    public AirCloudBackupFileInfo GetLastFileInfo(string settingsFile)
    {
        JToken last = JObject.Parse(ReadAllFile(settingsFile))["lastFile"];
        return last?.ToObject<AirCloudBackupFileInfo>();
    }

    /// <summary>
    /// The PC folder the device's backups go to: the one set for it, else AirCloud/serial in the user's data.
    /// </summary>
    public string GetAirCloudBackupPath(AirDevice dev)
    {
        return AirSetting.GetAirCloudBackupPath(dev) ?? Path.Combine(Folder.UserDataFolder, "AirCloud", dev.SerialNumber);
    }

    private static ExecuteResult Result(Func<JToken> act)
    {
        try
        {
            return new ExecuteResult { Result = true, Code = 0, Value = act() };
        }
        catch (Exception ex) when (ex is InvalidOperationException || ex is WebException)
        {
            return new ExecuteResult { Result = false, Code = -1, Message = ex.Message };
        }
    }
}
