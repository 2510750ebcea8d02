using System;
using System.Collections.Generic;
using System.Data;
using System.IO;
using System.Linq;
using System.Net;
using Newtonsoft.Json.Linq;
using quameVik.CoreFoundation;

namespace quameVik.Android;

public partial class AirDevice
{
    /// <summary>
    /// Backs up the phone's new files since its last backup: each listed file is saved into the
    /// folder folderOf gives for its kind (none: skipped), under the phone's serial number and the file's path on the phone, CloudItem.Type being that kind; the phone is told each file's
    /// state and progress (0-100) goes to progress, the phone's update times are kept for the next run, and a row of the backup records (AirCloud) keeps each kind's count. Returns their sum.
    /// </summary>
    public int PullBackup(Func<AirCloudType, string> folderOf, Action<int> progress)
    {
        string ltsFile = Path.Combine(GetAirCloudBackupPath(this), "lts.json");
        AirCloudUTS now = GetUTSFromPhone(this);
        AirCloudUTS lts = File.Exists(ltsFile) ? JObject.Parse(File.ReadAllText(ltsFile)).ToObject<AirCloudUTS>() : new AirCloudUTS();
        JArray list = JArray.Parse(AskList(this, lts.PhotoUTS, lts.VideoUTS));
        Dictionary<AirCloudType, int> counts = new Dictionary<AirCloudType, int>();
        for (int i = 0; i < list.Count && !CloudItem.IsCancel; i++)
        {
            string path = (string)list[i]["path"];
            CloudItem.Type = list[i]["type"].ToObject<AirCloudType>();
            string folder = folderOf(CloudItem.Type);
            if (string.IsNullOrEmpty(folder))
            {
                continue;
            }

            // Each phone's files keep their own folders, so no same-named file overwrites another.
            string target = Path.Combine(folder, SerialNumber, path.TrimStart('/').Replace('/', Path.DirectorySeparatorChar));
            Directory.CreateDirectory(Path.GetDirectoryName(target));
            HttpWebRequest req = null;
            counts.TryGetValue(CloudItem.Type, out int count);
            counts[CloudItem.Type] = count + (DownloadFile(this, path, null, out WebHeaderCollection _, new AirFileArgs { Path = target }, ref req, null) == DownloadFileFromPhoneState.Success ? 1 : 0);

            SendFileStatus(this, path, i + 1, list.Count);
            progress(BackupProgress);
        }

        UpdateLTS(this, !CloudItem.IsCancel);
        if (!CloudItem.IsCancel)
        {
            Directory.CreateDirectory(Path.GetDirectoryName(ltsFile));
            File.WriteAllText(ltsFile, JObject.FromObject(now).ToString());
        }

        if (Phone.db != null)
        {
            foreach (KeyValuePair<AirCloudType, int> kind in counts)
            {
                Record("Update AirCloud Set sEnd = @now Where uid = @uid And iType = @iType And sEnd Is Null", kind.Key, kind.Value);
                Record("Insert Into AirCloud (uid, iType, iData, sStart) Values (@uid, @iType, @iData, @now)", kind.Key, kind.Value);
            }
        }

        return counts.Values.Sum();
    }

    private void Record(string sql, AirCloudType type, int count)
    {
        using IDbCommand cmd = Phone.db.CreateCommand();
        cmd.CommandText = sql;
        foreach (var p in new (string, object)[] { ("@uid", Phone.uid), ("@iType", (int)type), ("@iData", count), ("@now", DateTime.Now.ToString("s")) })
        {
            IDbDataParameter param = cmd.CreateParameter();
            param.ParameterName = p.Item1;
            param.Value = p.Item2;
            cmd.Parameters.Add(param);
        }

        cmd.ExecuteNonQuery();
    }

    /// <summary>
    /// The backup records' database: Mono's SQLite provider where it is there (System.Data.SQLite
    /// needs a Windows library), in the user's data folder; none where neither is.
    /// </summary>
    private static IDbConnection OpenRecords()
    {
        Type type = Type.GetType("Mono.Data.Sqlite.SqliteConnection, Mono.Data.Sqlite, Version=4.0.0.0, Culture=neutral, PublicKeyToken=0738eb9f132ed756");
        if (type == null)
        {
            return null;
        }

        Directory.CreateDirectory(Folder.UserDataFolder);
        IDbConnection db = (IDbConnection)Activator.CreateInstance(type, "Data Source=" + Path.Combine(Folder.UserDataFolder, "AirCloud.db"));
        db.Open();
        using IDbCommand cmd = db.CreateCommand();
        cmd.CommandText = "Create Table If Not Exists AirCloud (uid Text, iType Integer, iData Integer, sStart Text, sEnd Text)";
        cmd.ExecuteNonQuery();
        return db;
    }
}
