/*
 * Declares the file-system contract the client works through: existence checks, same-file tests by
 * size and optionally modify time, text reads and writes, delete, move, timestamp change, hashing,
 * directory creation and listing, and size and time queries.
 */
namespace quameVik.Android
{
	/// <summary>
	/// 文件系统接口.
	/// </summary>
	public interface IAirFileSystem
	{
		bool FileExists(string strFileName);
		bool DirectoryExists(string strFileName);
		bool IsTheSameFile(string strFileName, long lngFileSize, long lngModifyTime);
		bool IsTheSameFile(string strFileName, long lngFileSize);
		void WriteText(string strFileName, string strText);
		void Delete(string strFileName);
		void MoveFile(string strSourceFileName, string strTargetFileName);
		void ChangeFileLastWriteTime(string strSourceFileName, long lngLastWirteTimeSeconds);
		string GetFileHash(string strFileName, bool blnCanClip);
		string GetFileHash(string strFileName, long lngLength);
		void CreateDirectory(string strPath);
		string[] GetFileSystemEntries(string strPath);
		long GetFileSize(string strPath);
		long GetFileModifyTime(string strPath);
		string ReadAllFile(string strFileName);
	}
}
