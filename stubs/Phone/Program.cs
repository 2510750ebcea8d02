// Stand-in for the phones (Android devices) and for the account and push servers.
// It plays the phones of data/phones/<serial>/ over HTTP + JSON on 127.0.0.1:<port>, stores what
// the client changes, and pushes what arrives on a phone (files dropped into its incoming/ folder,
// or lines typed on the console), and the phone's app for adb (stubs/adb), which finds it through the file url
// in the data folder. Start: mono Phone.exe <port> [data folder]
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Security.Cryptography;
using System.Text;
using System.Threading;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

public class PhoneServer
{
    private readonly string mRoot;
    private readonly HttpListener mListener = new HttpListener();
    private volatile bool mStopped; // Mono's HttpListener still says IsListening after Abort
    private readonly List<JObject> mEvents = new List<JObject>();
    private int mSeq;
    private readonly Dictionary<string, string> mSessions = new Dictionary<string, string>(); // account: its newest sign-in
    private string mPhones; // the phones' details as last pushed
    private readonly HashSet<string> mStarted = new HashSet<string>(); // the phones whose app adb started
    private readonly List<TcpClient> mChannels = new List<TcpClient>(); // the channels the apps took

    /// <summary>
    /// A premium account; the stand-in answers unpaid unless a test sets it.
    /// </summary>
    public bool Paid;

    /// <summary>
    /// Seconds until a dialled call is answered, and again until it ends.
    /// </summary>
    public int DialSeconds = 2;

    public PhoneServer(int port, string root)
    {
        mRoot = Path.GetFullPath(root);
        mListener.Prefixes.Add("http://127.0.0.1:" + port + "/");
    }

    public static void Main(string[] args)
    {
        PhoneServer server = new PhoneServer(int.Parse(args[0]), args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data"));
        server.Start();
        new MailServer(args.Length > 2 ? int.Parse(args[2]) : 2525, Path.Combine(server.mRoot, "mail")).Start();
        Console.WriteLine("phones on http://127.0.0.1:" + args[0] + "/ ; type: <serial> sms <number> <text> | call <number> [missed] | notify <title> <text> | clipboard <text> | notice <title> <text>");
        string line;
        while ((line = Console.ReadLine()) != null)
        {
            string[] p = line.Split(new[] { ' ' }, 4, StringSplitOptions.RemoveEmptyEntries);
            if (p.Length < 3)
            {
                continue;
            }

            JObject jo = new JObject { ["type"] = p[1] };
            if (p[1] == "clipboard")
            {
                jo["text"] = line.Split(new[] { ' ' }, 3, StringSplitOptions.RemoveEmptyEntries)[2];
            }
            else if (p[1] == "notify" || p[1] == "notice")
            {
                jo["title"] = p[2];
                jo["text"] = p.Length > 3 ? p[3] : "";
            }
            else
            {
                jo["number"] = p[2];
                jo[p[1] == "sms" ? "content" : "state"] = p.Length > 3 ? p[3] : "ringing";
            }

            server.Incoming(p[0], jo);
        }

        Thread.Sleep(Timeout.Infinite);
    }

    public void Start()
    {
        mListener.Start();
        File.WriteAllText(Path.Combine(mRoot, "url"), mListener.Prefixes.First());
        new Thread(() =>
        {
            while (!mStopped)
            {
                HttpListenerContext ctx;
                try
                {
                    ctx = mListener.GetContext();
                }
                catch (Exception ex) when (ex is HttpListenerException || ex is ObjectDisposedException || ex is InvalidOperationException)
                {
                    return;
                }

                ThreadPool.QueueUserWorkItem(_ => Handle(ctx));
            }
        }) { IsBackground = true }.Start();
        new Thread(WatchIncoming) { IsBackground = true }.Start();
    }

    /// <summary>
    /// Stops listening and drops the open connections, so the clients see the server gone.
    /// </summary>
    public void Stop()
    {
        mStopped = true;
        mListener.Abort();
        lock (mEvents)
        {
            Monitor.PulseAll(mEvents);
        }
    }

    private void Handle(HttpListenerContext ctx)
    {
        byte[] body;
        using (MemoryStream ms = new MemoryStream())
        {
            try
            {
                ctx.Request.InputStream.CopyTo(ms);
            }
            catch (IOException)
            {
                return; // Stop dropped the connection while the request came in.
            }

            body = ms.ToArray();
        }

        object answer;
        try
        {
            string[] parts = ctx.Request.Url.AbsolutePath.Trim('/').Split('/').Select(Uri.UnescapeDataString).ToArray();
            string path = ctx.Request.QueryString["path"];
            JObject req = path == null && body.Length > 0 ? JObject.Parse(Encoding.UTF8.GetString(body)) : new JObject();
            if (parts[0] == "phone")
            {
                lock (this)
                {
                    answer = Phone(parts[1], parts[2], req, path, body);
                }
            }
            else if (parts[0] == "push")
            {
                answer = Push((string)req["account"], (string)req["session"], (int)req["since"]);
            }
            else if (parts[0] == "nearby")
            {
                answer = new JArray(Devices().Where(d => (bool?)d["nearby"] == true));
            }
            else
            {
                answer = Account(parts[1], req);
            }
        }
        catch (Exception ex) when (ex is IOException || ex is JsonException || ex is ArgumentException || ex is IndexOutOfRangeException || ex is InvalidOperationException || ex is UnauthorizedAccessException)
        {
            ctx.Response.StatusCode = 400;
            answer = new JObject { ["code"] = -1, ["msg"] = ex.Message };
        }

        byte[] data = answer as byte[] ?? Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(answer));
        try
        {
            ctx.Response.ContentLength64 = data.Length;
            ctx.Response.OutputStream.Write(data, 0, data.Length);
            ctx.Response.Close();
        }
        catch (Exception ex) when (ex is HttpListenerException || ex is ObjectDisposedException || ex is IOException)
        {
        }
    }

    private IEnumerable<JObject> Devices()
    {
        return Directory.GetDirectories(Path.Combine(mRoot, "phones")).Select(d => Path.Combine(d, "device.json")).Where(File.Exists).Select(f => JObject.Parse(File.ReadAllText(f)));
    }

    private object Account(string what, JObject req)
    {
        JArray accounts = JArray.Parse(File.ReadAllText(Path.Combine(mRoot, "accounts.json")));
        JObject acc = accounts.Cast<JObject>()
            .FirstOrDefault(a => (string)a["account"] == (string)req["account"] && (string)a["password"] == (string)req["password"]);
        if (acc == null)
        {
            return new JObject { ["code"] = -1, ["msg"] = "wrong account or password" };
        }

        JArray devices = new JArray(Devices().Where(d => (string)d["account"] == (string)acc["account"]));
        switch (what)
        {
            case "login":
                // A sign-in kicks out the account's older session.
                string session = Guid.NewGuid().ToString("N");
                lock (mSessions)
                {
                    if (mSessions.TryGetValue((string)acc["account"], out string older))
                    {
                        Raise(new JObject { ["account"] = acc["account"], ["session"] = older, ["type"] = "Knockout" });
                    }

                    mSessions[(string)acc["account"]] = session;
                }

                return new JObject
                {
                    ["code"] = 1,
                    ["session"] = session,
                    ["seq"] = mSeq,
                    ["user"] = new JObject { ["account"] = acc["account"], ["id"] = acc["id"], ["nick"] = acc["nick"], ["vip"] = Paid },
                    ["devices"] = devices
                };
            case "devices":
                return devices;
            case "vip":
                return new JObject { ["vip"] = Paid };
            case "friends":
                // Each friend with the serial of its main phone, where files sent to it land.
                foreach (JObject f in acc["friends"])
                {
                    f["phone"] = Devices().Where(d => (string)d["account"] == (string)f["mail"] && (bool?)d["main"] == true).Select(d => d["serial"]).FirstOrDefault();
                }

                return acc["friends"];
            case "addfriend":
                JArray friends = (JArray)acc["friends"];
                if (!friends.Any(f => (string)f["mail"] == (string)req["mail"]))
                {
                    friends.Add(new JObject { ["id"] = Guid.NewGuid().ToString(), ["nick"] = ((string)req["mail"]).Split('@')[0], ["mail"] = req["mail"] });
                }

                File.WriteAllText(Path.Combine(mRoot, "accounts.json"), accounts.ToString());
                return new JObject { ["code"] = 1 };
            case "removefriend":
                acc["friends"].Where(f => (string)f["id"] == (string)req["id"]).ToList().ForEach(f => f.Remove());
                File.WriteAllText(Path.Combine(mRoot, "accounts.json"), accounts.ToString());
                return new JObject { ["code"] = 1 };
            case "answer":
                // A friend request answered: the notice keeps the answer; the friend stays when accepted.
                JObject notice = acc["notices"].Cast<JObject>().FirstOrDefault(n => (string)n["id"] == (string)req["id"]) ?? throw new ArgumentException("unknown notice");
                notice["operation"] = req["operation"];
                JObject asking = acc["friends"].Cast<JObject>().FirstOrDefault(f => (string)f["id"] == (string)notice["friendId"]) ?? throw new ArgumentException("not a friend request");
                if ((string)req["operation"] == "accept")
                {
                    asking.Remove("verifying");
                }
                else
                {
                    asking.Remove();
                }

                File.WriteAllText(Path.Combine(mRoot, "accounts.json"), accounts.ToString());
                return new JObject { ["code"] = 1 };
            case "state":
                // A notice seen keeps its state (read).
                (acc["notices"].Cast<JObject>().FirstOrDefault(n => (string)n["id"] == (string)req["id"]) ?? throw new ArgumentException("unknown notice"))["state"] = req["state"];
                File.WriteAllText(Path.Combine(mRoot, "accounts.json"), accounts.ToString());
                return new JObject { ["code"] = 1 };
            default:
                return acc[what] ?? throw new ArgumentException("unknown request " + what);
        }
    }

    /// <summary>
    /// Waits up to 25 s for events of the account (and of this session) newer than since.
    /// </summary>
    private object Push(string account, string session, int since)
    {
        lock (mEvents)
        {
            if (since <= mSeq && !mEvents.Any(e => (int)e["seq"] > since))
            {
                Monitor.Wait(mEvents, 25000);
            }

            return new JObject
            {
                ["seq"] = mSeq,
                ["events"] = new JArray(mEvents.Where(e => (int)e["seq"] > since && (string)e["account"] == account && (e["session"] == null || (string)e["session"] == session)))
            };
        }
    }

    private void Raise(string serial, string type, JObject data)
    {
        string account = (string)Devices().First(d => (string)d["serial"] == serial)["account"];
        Raise(new JObject { ["account"] = account, ["serial"] = serial, ["type"] = type, ["data"] = data });
    }

    private void Raise(JObject ev)
    {
        lock (mEvents)
        {
            ev["seq"] = ++mSeq;
            mEvents.Add(ev);
            Monitor.PulseAll(mEvents);
        }
    }

    private string Dir(string serial)
    {
        string dir = Path.Combine(mRoot, "phones", serial);
        return Directory.Exists(dir) ? dir : throw new ArgumentException("no phone " + serial);
    }

    private JObject Device(string serial)
    {
        return JObject.Parse(File.ReadAllText(Path.Combine(Dir(serial), "device.json")));
    }

    private JArray Load(string serial, string name)
    {
        string file = Path.Combine(Dir(serial), name + ".json");
        return File.Exists(file) ? JArray.Parse(File.ReadAllText(file)) : new JArray();
    }

    private void Save(string serial, string name, JArray list)
    {
        File.WriteAllText(Path.Combine(Dir(serial), name + ".json"), list.ToString());
    }

    private void Log(string serial, string text)
    {
        File.AppendAllText(Path.Combine(Dir(serial), "log.txt"), DateTime.Now.ToString("s") + " " + text + Environment.NewLine);
    }

    private static long Now => DateTimeOffset.Now.ToUnixTimeMilliseconds();

    private static long Time(FileSystemInfo f) => new DateTimeOffset(f.LastWriteTimeUtc).ToUnixTimeMilliseconds();

    private static int NextId(JArray list, string key) => list.Count == 0 ? 1 : list.Max(j => (int)j[key]) + 1;

    /// <summary>
    /// A path on the phone's storage (sdcard/), never outside it.
    /// </summary>
    private string Sd(string serial, string path)
    {
        string root = Path.Combine(Dir(serial), "sdcard");
        string full = Path.GetFullPath(Path.Combine(root, (path ?? "").TrimStart('/')));
        return full.StartsWith(root) ? full : throw new ArgumentException("outside the storage: " + path);
    }

    private object Phone(string serial, string cmd, JObject req, string qpath, byte[] body)
    {
        string p = Sd(serial, qpath ?? (string)req["path"]);
        switch (cmd)
        {
            case "list":
                return new JArray(new DirectoryInfo(p).GetFileSystemInfos().OrderBy(f => f.Name).Select(f => new JObject
                {
                    ["name"] = f.Name, ["dir"] = f is DirectoryInfo, ["size"] = (f as FileInfo)?.Length ?? 0, ["time"] = Time(f)
                }));
            case "stat":
                FileSystemInfo fi = Directory.Exists(p) ? new DirectoryInfo(p) : new FileInfo(p);
                return new JObject { ["exists"] = fi.Exists, ["dir"] = fi is DirectoryInfo, ["size"] = fi is FileInfo file && file.Exists ? file.Length : 0, ["time"] = fi.Exists ? Time(fi) : 0 };
            case "file":
                return File.ReadAllBytes(p);
            case "upload":
                Directory.CreateDirectory(Path.GetDirectoryName(p));
                File.WriteAllBytes(p, body);
                break;
            case "delete":
                if (Directory.Exists(p)) Directory.Delete(p, true); else File.Delete(p);
                break;
            case "move":
            case "copy":
                string to = Sd(serial, (string)req["to"]);
                if (cmd == "copy") File.Copy(p, to, true); else if (Directory.Exists(p)) Directory.Move(p, to); else File.Move(p, to);
                break;
            case "mkdir":
                Directory.CreateDirectory(p);
                break;
            case "touch":
                File.SetLastWriteTimeUtc(p, DateTimeOffset.FromUnixTimeMilliseconds((long)req["time"]).UtcDateTime);
                break;
            case "hash":
                byte[] data = File.ReadAllBytes(p);
                long length = (long?)req["length"] ?? 0;
                using (MD5 md5 = MD5.Create())
                {
                    byte[] hash = md5.ComputeHash(data, 0, length > 0 && length < data.Length ? (int)length : data.Length);
                    return new JObject { ["md5"] = BitConverter.ToString(hash).Replace("-", "").ToLowerInvariant() };
                }
            case "smsgroups":
                return new JArray(Load(serial, "sms").GroupBy(m => (int)m["GroupID"]).Select(g => SmsGroup(serial, g.Key, g.ToList())));
            case "smsmessages":
                JArray sms = Load(serial, "sms");
                List<JToken> msgs = sms.Where(m => (int)m["GroupID"] == (int)req["groupID"]).OrderBy(m => (long)m["SendDate"]).ToList();
                msgs.ForEach(m => m["Status"] = 1);
                Save(serial, "sms", sms);
                return new JObject
                {
                    ["GroupID"] = req["groupID"], ["Order"] = 0, ["Total"] = msgs.Count, ["Count"] = msgs.Count,
                    ["MinTimestamp"] = msgs.Count > 0 ? msgs[0]["SendDate"] : 0, ["SelectTimestamp"] = 0, ["SelectMessageID"] = 0, ["SMSMessages"] = new JArray(msgs.Select(SmsForClient))
                };
            case "sendsms":
                // Into a conversation (groupID), or to a number: its conversation, or a new one.
                JArray all = Load(serial, "sms");
                string number = (string)req["number"] ?? (string)all.First(m => (int)m["GroupID"] == (int)req["groupID"])["PhoneNumber"];
                int group = (int?)req["groupID"] ?? GroupOf(all, number);
                // The message is stored at once as sent (type 2, marked read), and nothing leaves
                // the machine in this stub. A phone would instead hand the message to its carrier.
                int id = AddSms(serial, all, group, number, (string)req["content"], 2);
                return new JObject { ["taskId"] = "task" + id, ["MsgID"] = id, ["GroupID"] = group };
            case "deletesms":
                // The given messages of a conversation, or the whole conversation when none are given.
                JArray stored = Load(serial, "sms");
                List<int> ids = (req["ids"] as JArray)?.Select(i => (int)i).ToList();
                stored.Where(m => (int)m["GroupID"] == (int)req["groupID"] && (ids == null || ids.Contains((int)m["MsgID"]))).ToList().ForEach(m => m.Remove());
                Save(serial, "sms", stored);
                break;
            case "searchsms":
                // The conversations whose contact, and those whose messages, hold the text.
                string text = (string)req["text"];
                List<JObject> groups = Load(serial, "sms").GroupBy(m => (int)m["GroupID"]).Select(g => SmsGroup(serial, g.Key, g.ToList())).ToList();
                Func<string, bool> has = v => v != null && v.IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0;
                return new JObject
                {
                    ["groups"] = new JArray(groups.Where(g => has((string)g["contactName"]) || has((string)g["contactPhoneNumber"]))),
                    ["sms"] = new JArray(groups.Where(g => Load(serial, "sms").Any(m => (int)m["GroupID"] == (int)g["groupID"] && has((string)m["Content"]))))
                };
            case "contacts":
                return Load(serial, "contacts");
            case "savecontact":
                JArray contacts = Load(serial, "contacts");
                if (req["id"] == null) req["id"] = NextId(contacts, "id").ToString();
                contacts.Where(c => (string)c["id"] == (string)req["id"]).ToList().ForEach(c => c.Remove());
                contacts.Add(req);
                Save(serial, "contacts", contacts);
                return new JObject { ["id"] = req["id"] };
            case "deletecontact":
                return Remove(serial, "contacts", (string)req["id"]);
            case "calllog":
                long before = (long?)req["before"] ?? 0;
                return new JArray(Load(serial, "calls").OrderByDescending(c => (long)c["date"]).Where(c => before == 0 || (long)c["date"] < before).Take((int?)req["count"] ?? 50));
            case "deletecall":
                if ((bool?)req["all"] == true) Save(serial, "calls", new JArray());
                else return Remove(serial, "calls", (string)req["id"]);
                break;
            case "call":
                AddCall(serial, (string)req["number"], 2);
                Log(serial, "dial " + req["number"] + " id " + req["id"]);
                Dialled(serial, (string)req["id"], (string)req["number"]);
                break;
            case "notifications":
                return Load(serial, "notifications");
            case "deletenotification":
                if (req["id"] == null) Save(serial, "notifications", new JArray());
                else return Remove(serial, "notifications", (string)req["id"]);
                break;
            case "clipboard":
                File.WriteAllText(Path.Combine(Dir(serial), "clipboard.txt"), (string)req["text"]);
                break;
            case "screen":
                // This stub always returns the same stored picture. A phone's screenshot instead
                // captures whatever its screen shows at that moment.
                return File.ReadAllBytes(Path.Combine(Dir(serial), "screen.png"));
            case "ime":
            case "listen":
                // "imeRefused": true (or "listenRefused") in the phone's device.json makes it refuse.
                bool refused = (bool?)Device(serial)[cmd + "Refused"] == true;
                Log(serial, cmd + " " + ((int)req["cmd"] == 1 ? "on" : "off") + (refused ? " refused" : ""));
                return new JObject { ["code"] = refused ? -1 : 0 };
            case "uts":
                return new JObject { ["photo"] = Newest(Sd(serial, "DCIM")), ["video"] = Newest(Sd(serial, "Movies")) };
            case "asklist":
                // Music has no update time of the client's: it is compared with the phone's last backup (updatelts).
                string ltsFile = Path.Combine(Dir(serial), "lts.txt");
                return new JArray(Newer(serial, "DCIM", (long)req["photo"], "PHOTO").Concat(Newer(serial, "Movies", (long)req["video"], "VIDEO"))
                    .Concat(Newer(serial, "Music", File.Exists(ltsFile) ? long.Parse(File.ReadAllText(ltsFile)) : 0, "MUSIC")));
            case "updatelts":
                if ((bool)req["success"]) File.WriteAllText(Path.Combine(Dir(serial), "lts.txt"), Now.ToString());
                break;
            case "albums":
                return new JArray(new[] { "DCIM", "Pictures" }.Select(a => Sd(serial, a)).Where(Directory.Exists).SelectMany(Directory.GetDirectories)
                    .Select(d => new JObject { ["name"] = Path.GetFileName(d), ["path"] = d.Substring(Sd(serial, "").Length).Replace('\\', '/'), ["count"] = Directory.GetFiles(d).Length }));
            case "input":
            case "link":
            case "cloud":
            case "filestatus":
            case "sendlog":
                Log(serial, cmd + " " + req.ToString(Formatting.None));
                break;
            case "rename":
                string json = Path.Combine(Dir(serial), "device.json");
                JObject device = JObject.Parse(File.ReadAllText(json));
                device["name"] = req["name"];
                File.WriteAllText(json, device.ToString());
                break;
            case "start":
                mStarted.Add(serial);
                Log(serial, "app started");
                break;
            case "forward":
                // The started app takes the channel on a local port; one that does not answer ("online": false) refuses it.
                if (!mStarted.Contains(serial) || (bool?)Device(serial)["online"] == false)
                {
                    throw new IOException("the phone's app does not answer");
                }

                TcpListener channel = new TcpListener(IPAddress.Loopback, 0);
                channel.Start();
                channel.BeginAcceptTcpClient(r =>
                {
                    lock (mChannels)
                    {
                        mChannels.Add(channel.EndAcceptTcpClient(r));
                    }

                    channel.Stop();
                    Log(serial, "channel open");
                }, null);
                // The channel accepts one connection and keeps it open, but this stub never reads
                // from it or writes to it. A forwarded port instead relays traffic to the phone.
                return ((IPEndPoint)channel.LocalEndpoint).Port;
            case "ping":
                // A phone whose app is not running ("online": false) does not answer.
                if ((bool?)Device(serial)["online"] == false)
                {
                    throw new IOException("the phone does not answer");
                }

                break;
            default:
                throw new ArgumentException("unknown command " + cmd);
        }

        return new JObject { ["code"] = 1 };
    }

    private JObject SmsGroup(string serial, int groupID, List<JToken> msgs)
    {
        JToken last = msgs.OrderBy(m => (long)m["SendDate"]).Last();
        string number = (string)last["PhoneNumber"];
        JToken contact = Load(serial, "contacts").FirstOrDefault(c => c["phone_items"].Any(i => (string)i["value"] == number));
        return new JObject
        {
            ["groupID"] = groupID, ["messageCount"] = msgs.Count, ["unReadMessageCount"] = msgs.Count(m => (int)m["Status"] == 0),
            ["contactName"] = contact?["full_name"] ?? number, ["contactPhoneNumber"] = number, ["summary"] = last["Content"],
            ["lastSMSType"] = last["SMSType"], ["maxDate"] = DateTimeOffset.FromUnixTimeMilliseconds((long)last["SendDate"]).LocalDateTime, ["maxDateTimestamp"] = last["SendDate"]
        };
    }

    /// <summary>
    /// A stored message as the client reads it: its SendDate a date in China standard time (UTC+8), not milliseconds.
    /// </summary>
    private static JToken SmsForClient(JToken m)
    {
        JToken copy = m.DeepClone();
        copy["SendDate"] = DateTimeOffset.FromUnixTimeMilliseconds((long)m["SendDate"]).ToOffset(TimeSpan.FromHours(8)).DateTime;
        return copy;
    }

    /// <summary>
    /// The conversation of a number: the one it has, else a new one.
    /// </summary>
    private static int GroupOf(JArray all, string number)
    {
        return all.Where(m => (string)m["PhoneNumber"] == number).Select(m => (int)m["GroupID"]).DefaultIfEmpty(all.Select(m => (int)m["GroupID"]).DefaultIfEmpty(0).Max() + 1).First();
    }

    /// <summary>
    /// Stores a message (type 1 received, unread; 2 sent) and gives back its id.
    /// </summary>
    private int AddSms(string serial, JArray all, int groupID, string number, string content, int type)
    {
        int id = NextId(all, "MsgID");
        all.Add(new JObject
        {
            ["MsgID"] = id, ["GroupID"] = groupID, ["SMSType"] = type, ["Status"] = type == 2 ? 1 : 0, ["PhoneNumber"] = number, ["Service"] = 0,
            ["SendDate"] = Now, ["SendSeqNumber"] = 0, ["Summary"] = content, ["Content"] = content, ["ReadReportCount"] = 0, ["SMSCount"] = 1, ["SMSIndex"] = 0
        });
        Save(serial, "sms", all);
        return id;
    }

    /// <summary>
    /// Logs a call: type 1 incoming, 2 outgoing, 3 missed.
    /// </summary>
    private int AddCall(string serial, string number, int type)
    {
        JArray calls = Load(serial, "calls");
        int id = NextId(calls, "id");
        // Every call is logged with duration 0, including a dialled call that later reports
        // answered and ended. Android's call log records the call's actual length in seconds.
        calls.Add(new JObject { ["id"] = id, ["number"] = number, ["type"] = type, ["date"] = Now, ["duration"] = 0 });
        Save(serial, "calls", calls);
        return id;
    }

    /// <summary>
    /// A dialled call is answered after DialSeconds and ends as long after: each state reaches the client
    /// as a "dial" push with the id the client gave the call.
    /// </summary>
    private void Dialled(string serial, string id, string number)
    {
        new Thread(() =>
        {
            foreach (string state in new[] { "answered", "ended" })
            {
                // In this stub a timer drives the answered and ended states, with no other party
                // on the line. On a phone those states follow the callee and the user.
                Thread.Sleep(DialSeconds * 1000);
                if (mStopped)
                {
                    return;
                }

                Raise(serial, "dial", new JObject { ["id"] = id, ["number"] = number, ["state"] = state });
            }
        }) { IsBackground = true }.Start();
    }

    private JObject Remove(string serial, string name, string id)
    {
        JArray list = Load(serial, name);
        List<JToken> found = list.Where(j => (string)j["id"] == id).ToList();
        if (found.Count == 0)
        {
            throw new ArgumentException("no " + name + " item " + id);
        }

        found.ForEach(j => j.Remove());
        Save(serial, name, list);
        return new JObject { ["code"] = 1 };
    }

    private static long Newest(string dir)
    {
        return Directory.Exists(dir) ? new DirectoryInfo(dir).GetFiles("*", SearchOption.AllDirectories).Select(Time).DefaultIfEmpty(0).Max() : 0;
    }

    private IEnumerable<JObject> Newer(string serial, string folder, long lts, string type)
    {
        string dir = Sd(serial, folder);
        return !Directory.Exists(dir) ? Enumerable.Empty<JObject>() : new DirectoryInfo(dir).GetFiles("*", SearchOption.AllDirectories).Where(f => Time(f) > lts)
            .Select(f => new JObject { ["path"] = f.FullName.Substring(Sd(serial, "").Length).Replace('\\', '/'), ["size"] = f.Length, ["time"] = Time(f), ["type"] = type });
    }

    /// <summary>
    /// Something arrives on a phone: an SMS, a call (ringing or missed), a notification or a copied text.
    /// It is stored as the phone would, then pushed to the client.
    /// </summary>
    public void Incoming(string serial, JObject jo)
    {
        lock (this)
        {
            string number = (string)jo["number"];
            switch ((string)jo["type"])
            {
                case "sms":
                    JArray all = Load(serial, "sms");
                    int groupID = GroupOf(all, number);
                    int id = AddSms(serial, all, groupID, number, (string)jo["content"], 1);
                    Raise(serial, "sms", new JObject { ["id"] = id.ToString(), ["groupID"] = groupID.ToString(), ["number"] = number, ["content"] = jo["content"] });
                    break;
                case "call":
                    bool missed = (string)jo["state"] == "missed";
                    int callId = AddCall(serial, number, missed ? 3 : 1);
                    JToken thread = Load(serial, "sms").FirstOrDefault(m => (string)m["PhoneNumber"] == number);
                    Raise(serial, "call", new JObject { ["id"] = callId.ToString(), ["groupID"] = thread?["GroupID"]?.ToString(), ["number"] = number, ["state"] = missed ? "missed" : "ringing" });
                    break;
                case "notify":
                    JArray list = Load(serial, "notifications");
                    JObject n = new JObject { ["id"] = NextId(list, "id").ToString(), ["app"] = jo["app"] ?? "", ["title"] = jo["title"], ["text"] = jo["text"], ["time"] = Now };
                    list.Add(n);
                    Save(serial, "notifications", list);
                    Raise(serial, "notify", n);
                    break;
                case "clipboard":
                    File.WriteAllText(Path.Combine(Dir(serial), "clipboard.txt"), (string)jo["text"]);
                    Raise(serial, "clipboard", new JObject { ["text"] = jo["text"] });
                    break;
                case "notice":
                    // A system notice of the phone's account: kept with its notices, then pushed.
                    JArray accounts = JArray.Parse(File.ReadAllText(Path.Combine(mRoot, "accounts.json")));
                    string account = (string)Devices().First(d => (string)d["serial"] == serial)["account"];
                    JArray notices = (JArray)accounts.First(a => (string)a["account"] == account)["notices"];
                    JObject notice = new JObject { ["id"] = "n" + (notices.Count + 1), ["title"] = jo["title"], ["text"] = jo["text"], ["time"] = Now };
                    notices.Add(notice);
                    File.WriteAllText(Path.Combine(mRoot, "accounts.json"), accounts.ToString());
                    Raise(serial, "SystemNotification", notice);
                    break;
            }
        }
    }

    /// <summary>
    /// Reads the files dropped into phones/*/incoming/ twice a second; when the phones change (a folder
    /// added or removed, a device.json changed), pushes each account its phones.
    /// </summary>
    private void WatchIncoming()
    {
        while (!mStopped)
        {
            try
            {
                foreach (string file in Directory.GetDirectories(Path.Combine(mRoot, "phones")).Select(d => Path.Combine(d, "incoming")).Where(Directory.Exists).SelectMany(Directory.GetFiles))
                {
                    Incoming(Path.GetFileName(Path.GetDirectoryName(Path.GetDirectoryName(file))), JObject.Parse(File.ReadAllText(file)));
                    File.Delete(file);
                }

                string phones = string.Join("\n", Devices().Select(d => d.ToString(Formatting.None)));
                if (mPhones != null && phones != mPhones)
                {
                    foreach (JToken acc in JArray.Parse(File.ReadAllText(Path.Combine(mRoot, "accounts.json"))))
                    {
                        Raise(new JObject { ["account"] = acc["account"], ["type"] = "devices", ["data"] = new JObject { ["devices"] = new JArray(Devices().Where(d => (string)d["account"] == (string)acc["account"])) } });
                    }
                }

                mPhones = phones;
            }
            catch (Exception ex) when (ex is IOException || ex is JsonException)
            {
                Console.WriteLine(ex.Message);
            }

            Thread.Sleep(500);
        }
    }
}
