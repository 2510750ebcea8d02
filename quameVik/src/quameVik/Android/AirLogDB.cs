/*
 * Keeps log entries in an in-memory DataTable owned by a lazily created singleton, removes old log
 * files from disk, and writes the table out as JSON. AddRow, both DeleteRow overloads, GetCount,
 * GetAllRow and SaveDataTable all take the static LockLog, which also guards singleton creation,
 * so table changes and saves never interleave. RemoveExpireLogs uses a separate lockLogDB, so
 * cleanup can run while logging continues. Cleanup failures come back through AirLog.Log as Warn
 * entries. Row changes stay in memory until SaveDataTable overwrites the target file with the
 * whole table.
 */
using System;
using System.Data;
using System.IO;
using quameVik.CoreFoundation;

namespace quameVik.Android
{
    public class AirLogDB
    {
        /// <summary>
        /// Guards only RemoveExpireLogs, so two cleanups never run at the same time.
        /// </summary>
        private static readonly object lockLogDB = new object();

        /// <summary>
        /// Guards the singleton field and every access to m_DataTable_Log except LoadDataTable.
        /// </summary>
        private static readonly object LockLog = new object();

        private static AirLogDB m_AirLogDB;

        private string m_ConnStr;

        private DataSet m_DataSet;

        private DataTable m_DataTable_Log;//当前日志文件内容的临时表格

        /// <summary>
        /// Creates the instance on the first call inside LockLog, so concurrent first calls still
        /// share one object.
        /// </summary>
        public static AirLogDB GetInstance()
        {
            lock (LockLog)
            {
                return m_AirLogDB ?? (m_AirLogDB = new AirLogDB());
            }
        }

        private AirLogDB()
        {
            // The columns are added without a type and so hold strings. The table is named Files,
            // the same element name that LoadDataTable produces.
            m_DataTable_Log = new DataTable("Files");
            m_DataTable_Log.Columns.Add("Content");
            m_DataTable_Log.Columns.Add("DateTime");
        }

        public int GetCount()
        {
            lock (LockLog)
            {
                return m_DataTable_Log.Rows.Count;
            }
        }

        public DataRow[] GetAllRow()
        {
            lock (LockLog)
            {
                // Select with no filter returns a new array of the current rows. The rows stay
                // attached to the table, so they can be passed back to DeleteRow.
                return m_DataTable_Log.Select();
            }
        }

        public void AddRow(string strJson)
        {
            lock (LockLog)
            {
                DataRow dr = this.m_DataTable_Log.NewRow();
                dr.BeginEdit();
                dr["Content"] = strJson;
                // Only the calendar day is stored here; the exact time is kept inside the JSON in
                // Content.
                dr["DateTime"] = DateTime.Now.ToString("yyyy-MM-dd");
                dr.EndEdit();
                this.m_DataTable_Log.Rows.Add(dr);
            }
        }

        /// <summary>
        /// 删除当前临时表中的指定行的数据。请注意此方法不会进行数据持久化的处理。若要进行持久化，请调用SaveDataTable方法
        /// </summary>
        /// <param name="row"></param>
        public void DeleteRow(DataRow row)
        {
            lock (LockLog)
            {
                if (row == null)
                {
                    throw new ArgumentNullException("待要删除的row为空。");
                }
                m_DataTable_Log.Rows.Remove(row);
            }
        }

        /// <summary>
        ///删除当前临时表中的指定行的数据。请注意此方法不会进行数据持久化的处理。若要进行持久化，请调用SaveDataTable方法
        /// </summary>
        /// <param name="rows"></param>
        public void DeleteRow(DataRow[] rows)
        {
            lock (LockLog)
            {
                if (rows == null)
                {
                    throw new ArgumentNullException("待要删除的row为空。");
                }
                // An empty array returns early, before AcceptChanges.
                if (rows.Length == 0)
                {
                    return;
                }
                for (int i = 0; i < rows.Length; i++)
                {
                    m_DataTable_Log.Rows.Remove(rows[i]);
                }
                // Commits pending changes across the whole table once all the given rows are gone.
                m_DataTable_Log.AcceptChanges();
            }
        }

        /// <summary>
        /// Runs only when Folder.AirLogDBFile is set. It removes LogManager.log, then every file
        /// directly in AirLog last written more than 30 days ago, and finally prunes the Security
        /// subtree with a 7-day limit.
        /// </summary>
        public void RemoveExpireLogs(object para)
        {
            lock (AirLogDB.lockLogDB)
            {
                if (!String.IsNullOrEmpty(Folder.AirLogDBFile))
                {
                    try
                    {
                        DirectoryInfo vDirectoryInfo_AirLog = new DirectoryInfo(System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, @"AirLog"));
                        //删除收集logmanager.log文件
                        if (File.Exists(Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, "LogManager.log")))
                        {
                            File.Delete(Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, "LogManager.log"));
                        }
                        // GetFiles lists only the top level, so subfolders such as Security are
                        // left to the finally block. A file last written 31 days ago gives
                        // TotalDays 31 > 30 and is deleted; one at exactly 30.0 days is kept.
                        foreach (FileInfo vFileInfo in vDirectoryInfo_AirLog.GetFiles())
                        {
                            try
                            {
                                if (DateTime.Now.Subtract(vFileInfo.LastWriteTime).TotalDays > 30) //  30 (30天前的日志)
                                {
                                    File.Delete(vFileInfo.FullName);
                                }
                            }
                            catch
                            {
                                // A file that cannot be checked or deleted is skipped, so the
                                // remaining files are still processed.
                                continue;
                            }
                        }
                    }
                    catch (Exception vException_RemoveExpireLogs)
                    {
                        // Failures outside the per-file step, such as a missing AirLog folder, are
                        // logged as Warn. They reach the table only when AirLog.mCanDecrypt is
                        // true.
                        AirLog.Log(AirModelKey.Air2PC, AirLogLevel.Warn, vException_RemoveExpireLogs.ToString());
                    }
                    finally
                    {
                        // Runs even when the cleanup above threw.
                        string vString_SecurityPath = System.IO.Path.Combine(quameVik.CoreFoundation.Folder.UserProgamData, @"AirLog\Security");
                        if (Directory.Exists(vString_SecurityPath))
                        {
                            AirLogDB.RemoveOldLogFiles(new DirectoryInfo(vString_SecurityPath));
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Recursively deletes files older than 7 days in every subdirectory below the given one.
        /// Files directly in the starting directory are never checked, and no directory is removed.
        /// For Security\A\x.log and Security\y.log, only x.log is considered.
        /// </summary>
        private static void RemoveOldLogFiles(DirectoryInfo directory)
        {
            string vString_WorkingPath = directory.FullName;
            DirectoryInfo vDirectoryInfo_DocumentsPath = new DirectoryInfo(vString_WorkingPath);
            // Errors from listing directories are not caught here and propagate to the caller.
            DirectoryInfo[] vDirectoryInfoArray_Logs_Documents = vDirectoryInfo_DocumentsPath.GetDirectories();
            if (vDirectoryInfoArray_Logs_Documents.Length > 0)
            {
                foreach (DirectoryInfo vDirectoryInfo_NextDiretory in vDirectoryInfoArray_Logs_Documents)
                {
                    foreach (FileInfo vFileInfo_FilesInDiretory in vDirectoryInfo_NextDiretory.GetFiles())
                    {
                        // A file that cannot be checked or deleted is ignored and the loop moves
                        // on.
                        try
                        {
                            TimeSpan vTimeSpan = DateTime.Now.Subtract(vFileInfo_FilesInDiretory.LastWriteTime);
                            if (vTimeSpan.TotalDays > 7)
                            {
                                File.Delete(vFileInfo_FilesInDiretory.FullName);
                            }
                        }
                        catch (Exception)
                        {
                        }
                    }
                    RemoveOldLogFiles(vDirectoryInfo_NextDiretory);
                }
            }
        }

        /// <summary>
        /// Rebuilds the table from the Content JSON of the given rows. The objects go into a Files
        /// array under an ADJson root, Json.NET turns that into XML, and DataSet.ReadXml infers
        /// tables from it. The new columns therefore come from the JSON keys, not Content and
        /// DateTime. This method does not take LockLog.
        /// </summary>
        private void LoadDataTable(DataRow[] rows, bool reload)
        {
            m_DataSet = new DataSet("ADJson");
            quameVik.CoreFoundation.JsonArray jsonArray = new quameVik.CoreFoundation.JsonArray();
            // Null rows leave the Files array empty.
            if (rows != null)
            {
                for (int i = 0; i < rows.Length; i++)
                {
                    string dra = TypeConvert.ObjectToString(rows[i]["Content"]);
                    jsonArray.Put(new quameVik.CoreFoundation.JsonObject(dra));
                }
            }
            quameVik.CoreFoundation.JsonObject vJsonObject_Log = new quameVik.CoreFoundation.JsonObject();
            vJsonObject_Log.Put("Files", jsonArray);
            m_DataSet.ReadXml(new System.Xml.XmlNodeReader(Newtonsoft.Json.JsonConvert.DeserializeXmlNode(vJsonObject_Log.ToString(), "ADJson")));
            // If the XML yields no table, the existing table is kept, though m_DataSet has already
            // been replaced.
            if (this.m_DataSet.Tables.Count == 0)
            {
                return;
            }
            this.m_DataTable_Log = this.m_DataSet.Tables[0];
        }

        /// <summary>
        /// Takes a snapshot of the table, renders it as XML under a LocalizationLogList root,
        /// converts that XML to JSON through Json.NET, and overwrites the target file with the
        /// result.
        /// </summary>
        public void SaveDataTable()
        {
            lock (LockLog)
            {
                // Working on a copy means the rename below does not affect the live Files table.
                DataTable vDataTable_WriteLogFile = m_DataTable_Log.Copy();
                DataSet vDataSet_Log = new DataSet("LocalizationLogList");
                vDataTable_WriteLogFile.TableName = "LocalizationLogList";
                vDataSet_Log.Tables.Add(vDataTable_WriteLogFile);
                string str = vDataSet_Log.GetXml();
                System.Xml.XmlDocument doc = new System.Xml.XmlDocument();
                doc.LoadXml(str);
                Newtonsoft.Json.Converters.XmlNodeConverter converter = new Newtonsoft.Json.Converters.XmlNodeConverter();
                Newtonsoft.Json.JsonSerializer serializer = new Newtonsoft.Json.JsonSerializer();
                System.IO.StringWriter writer = new System.IO.StringWriter();
                serializer.Serialize(writer, doc, converter.GetType());
                string json = writer.GetStringBuilder().ToString();
                // AirLogDBFile is used when it is set. Otherwise the JSON goes to AirLogDB.dll in
                // the user temp folder, but only if AirModelKeyDecrypt.dll exists in AirToolPath;
                // if not, nothing is written.
                if (!String.IsNullOrEmpty(Folder.AirLogDBFile))
                {
                    File.WriteAllText(Folder.AirLogDBFile, json);
                }
                else if (File.Exists(Path.Combine(Folder.AirToolPath, "AirModelKeyDecrypt.dll")))
                {
                    File.WriteAllText(Path.Combine(Folder.UserTempDataPath, "AirLogDB.dll"), json);
                }
            }
        }
    }
}
