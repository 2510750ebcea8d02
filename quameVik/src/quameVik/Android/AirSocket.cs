using System;
using System.IO;
using System.Net;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace quameVik.Android;

/// <summary>
/// A link over HTTP + JSON. The account's socket (Device is null) signs in, keeps the push channel
/// (a long poll on /push) and raises the pushed events with the device's own socket as sender;
/// each phone's socket (Device set) carries that phone's requests.
/// </summary>
public partial class AirSocket
{
    private int mLastSeq;
    private string mSession;
    private Thread mPushThread;
    private volatile bool mRunning;

    public string ServerUrl { get; }

    public AirDevice Device { get; }

    public AirSocket Owner { get; }

    public AirUser User { get; private set; }

    public AirDeviceManager DeviceController { get; }

    public bool IsConnected { get; private set; }

    /// <summary>
    /// One backup callback a socket: assigning replaces the last one.
    /// </summary>
    public EventHandler<AirEventArgs> OnAirBackup { get; set; }

    public event EventHandler<AirEventArgs> DevicesChanged;
    public event EventHandler<AirEventArgs> OnCallBack;
    public event EventHandler<AirEventArgs> CallBack;
    public event CEventHandler<AirEventArgs> OnNotifi;
    public event EventHandler<AirEventArgs> OnMsgCenterDeleteAllNotificationFinish;
    public event EventHandler<AirEventArgs> OnMsgCenterDeleteNotificationFinish;
    public event EventHandler<AirEventArgs> OnMsgCenterNotificationsParsed;
    public event EventHandler<AirImageArgs> OnMsgCenterImageDownloaded;
    public event EventHandler<AirDeviceStatusArgs> DeviceStatusChanges;

    /// <summary>
    /// The address comes from the settings (AirSetting.ServerUrl) unless one is given.
    /// </summary>
    public AirSocket(string serverUrl = null)
    {
        ServerUrl = (serverUrl ?? AirSetting.ServerUrl).TrimEnd('/');
        DeviceController = new AirDeviceManager(this);
    }

    public AirSocket(AirSocket owner, AirDevice dev)
    {
        Owner = owner;
        Device = dev;
        ServerUrl = owner.ServerUrl;
        DeviceController = owner.DeviceController;
    }

    /// <summary>
    /// The socket of the given device.
    /// </summary>
    public AirSocket this[AirDevice dev] => dev?.AirSocket;

    /// <summary>
    /// Signs in; on success the account's phones fill DeviceController and the push channel starts.
    /// Returns null when the server refuses the account or is out of reach. A sign-in again
    /// replaces the push channel of the last one.
    /// </summary>
    public AirUser Login(string account, string password)
    {
        JObject jo;
        try
        {
            jo = (JObject)Post("/account/login", new { account, password });
        }
        catch (WebException)
        {
            return null;
        }

        if ((int)jo["code"] != (int)AirServerResultCode.Success)
        {
            return null;
        }

        mSession = (string)jo["session"];
        mLastSeq = (int?)jo["seq"] ?? mLastSeq; // pushes from before the sign-in are not news
        User = jo["user"].ToObject<AirUser>();
        User.Password = password;
        DeviceController.Update((JArray)jo["devices"]);
        IsConnected = true;
        mRunning = true;
        mPushThread = new Thread(PushLoop) { IsBackground = true };
        mPushThread.Start();
        return User;
    }

    public void Close()
    {
        mRunning = false;
        IsConnected = false;
    }

    /// <summary>
    /// Asks the server (the account's data, e.g. "friends", "notices", "vip").
    /// </summary>
    public JToken GetAccountData(string name)
    {
        return Post("/account/" + name, new { account = User.Account, password = User.Password });
    }

    /// <summary>
    /// Sends one command to this socket's phone and gives back the phone's JSON answer.
    /// An answer with a code below 0 throws InvalidOperationException with the phone's message.
    /// </summary>
    public JToken Request(string cmd, object body = null)
    {
        JToken answer = Post(PhonePath(cmd), body ?? new { });
        if (answer is JObject jo && jo["code"] != null && (int)jo["code"] < 0)
        {
            throw new InvalidOperationException((string)jo["msg"]);
        }

        return answer;
    }

    public byte[] RequestBytes(string cmd, string path, byte[] data = null)
    {
        using WebClient wc = new WebClient();
        string url = ServerUrl + PhonePath(cmd) + "?path=" + Uri.EscapeDataString(path ?? "");
        return data == null ? wc.DownloadData(url) : wc.UploadData(url, data);
    }

    public string PhonePath(string cmd)
    {
        return "/phone/" + Uri.EscapeDataString(Device.SerialNumber) + "/" + cmd;
    }

    public void DebugLog(AirModelKey key, AirLogLevel level, string text)
    {
        AirLog.Log(key, level, text);
    }

    public void SendCommand(CommandCall cmd)
    {
        Request("call", cmd);
    }

    /// <summary>
    /// Sends the device's backup item (type, key, cancel flag) to the phone.
    /// </summary>
    public void SendCloudMsg()
    {
        AirCloud item = Device.CloudItem;
        JObject jo = (JObject)Request("cloud", item);
        Device.BackupProgress = (int?)jo["progress"] ?? 0;
    }

    private JToken Post(string path, object body)
    {
        HttpWebRequest req = (HttpWebRequest)WebRequest.Create(ServerUrl + path);
        req.Method = "POST";
        req.ContentType = "application/json";
        req.Timeout = req.ReadWriteTimeout = 40000;
        req.KeepAlive = false;
        byte[] data = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(body));
        using (Stream s = req.GetRequestStream())
        {
            s.Write(data, 0, data.Length);
        }

        WebResponse resp;
        try
        {
            resp = req.GetResponse();
        }
        catch (WebException ex) when (ex.Response != null)
        {
            resp = ex.Response;
        }

        // An error answer carries the server's JSON too; an empty one is a lost link.
        using (resp)
        using (StreamReader sr = new StreamReader(resp.GetResponseStream(), Encoding.UTF8))
        {
            string text = sr.ReadToEnd();
            return text.Length > 0 ? JToken.Parse(text) : throw new WebException("empty answer from " + path);
        }
    }

    /// <summary>
    /// Waits for pushes. A failed poll marks the link down (CallBack AUTO_CONNECT_FAILED) and
    /// retries every second; the first poll that answers again reloads the phones (UPDATE_DEVICES_SUCCESS).
    /// The loop of an older sign-in ends with its poll.
    /// </summary>
    private void PushLoop()
    {
        while (mRunning && mPushThread == Thread.CurrentThread)
        {
            try
            {
                JObject jo = (JObject)Post("/push", new { account = User.Account, session = mSession, since = mLastSeq });
                if (mPushThread != Thread.CurrentThread)
                {
                    return;
                }

                if (!IsConnected)
                {
                    IsConnected = true;
                    DeviceController.Update((JArray)Post("/account/devices", new { account = User.Account, password = User.Password }));
                    Raise(CallBack, this, new AirEventArgs(AirEvent.UPDATE_DEVICES_SUCCESS));
                }

                mLastSeq = (int)jo["seq"];
                foreach (JObject ev in jo["events"])
                {
                    Dispatch(ev);
                }
            }
            catch (Exception ex) when (ex is WebException || ex is IOException || ex is JsonException)
            {
                if (IsConnected)
                {
                    IsConnected = false;
                    Raise(CallBack, this, new AirEventArgs(AirEvent.AUTO_CONNECT_FAILED));
                }

                Thread.Sleep(1000);
            }
        }
    }

    /// <summary>
    /// The lists of the phones hear of a change of the device (its state or its name).
    /// </summary>
    internal void RaiseDeviceStatusChanges(AirDevice dev)
    {
        DeviceStatusChanges?.Invoke(dev.AirSocket, new AirDeviceStatusArgs { Device = dev });
    }

    private void Dispatch(JObject ev)
    {
        string type = (string)ev["type"];
        JObject data = (JObject)ev["data"] ?? new JObject();
        if (type == "devices")
        {
            DeviceController.Update((JArray)data["devices"]);
            Raise(DevicesChanged, this, new AirEventArgs(EventType.Connect));
            return;
        }

        if (type == AirMsgType.Knockout.ToString())
        {
            // Signed in elsewhere: this session's pushes end until a sign-in again.
            Close();
            Raise(CallBack, this, new AirEventArgs(type));
            return;
        }

        AirDevice dev = DeviceController.GetDevice((string)ev["serial"]);
        if (dev == null)
        {
            return;
        }

        AirEventArgs e = type == "call" ? new AirPhoneEventArgs { EventName = type, CallInfo = ToCallInfo(dev, data) } : new AirEventArgs(type);
        e.Device = dev;
        e.Value = data;
        e.Parameters["pid"] = (string)data["id"];
        e.Parameters["groupid"] = (string)data["groupID"];
        e.Parameters["number"] = (string)data["number"];
        switch (type)
        {
            case "sms":
                e.EventType = EventType.NewSMS;
                dev.UnreadMsgCount++;
                DeviceController.RaiseUnreadMsgChanged(dev);
                break;
            case "call":
                e.EventName = (string)data["state"] == "missed" ? AirEvent.MissedCall : AirEvent.CallState;
                break;
            case "notify":
                e.EventType = EventType.AddNotifi;
                e.Value = data.ToObject<AirNotify>();
                OnNotifi?.Invoke(dev.AirSocket, e);
                return;
            case "status":
                dev.IsLogin = (bool)data["online"];
                RaiseDeviceStatusChanges(dev);
                return;
            case "backup":
                dev.AirSocket.OnAirBackup?.Invoke(dev.AirSocket, new AirCloudModelKeyEventArgs { Key = (string)data["key"] });
                return;
        }

        Raise(OnCallBack, dev.AirSocket, e);
        Raise(CallBack, dev.AirSocket, e);
    }

    /// <summary>
    /// A pushed call (ringing: incoming; missed) as the call records show it.
    /// </summary>
    private static CallInfo ToCallInfo(AirDevice dev, JObject data)
    {
        CallInfo info = new CallInfo
        {
            Id = (string)data["id"],
            PhoneNumber = (string)data["number"],
            HasPhone = true,
            CallDate = DateTime.Now,
            CallType = (string)data["state"] == "missed" ? CallType.CLT_MISSED_INCOMING : CallType.CLT_INCOMING
        };
        dev.FillCallInfo(info);
        return info;
    }

    private static void Raise(EventHandler<AirEventArgs> handler, object sender, AirEventArgs e)
    {
        handler?.Invoke(sender, e);
    }
}
