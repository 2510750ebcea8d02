namespace quameVik.CoreFoundation
{
    /// <summary>
    /// The transfer tasks' database. Its callers only make one; nothing is read or written yet,
    /// so no database engine is loaded. (System.Data.SQLite.Core does not load under Mono on
    /// Linux: its SQLite.Interop.dll is Windows-only. Mono's own Mono.Data.Sqlite, over the
    /// system's libsqlite3, is the one that works when a query is needed.)
    /// </summary>
    public class SQLiteDB
    {
    }
}
