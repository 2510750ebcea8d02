/*
 * Declares Windows-side helper types: a WininetManager with login-type and user-agent properties,
 * a StorageStream that derives from MemoryStream and wraps a COM IStream, ole32 structured-storage
 * P/Invoke declarations, and a static MediaHelper exposing tool paths, wave-file readers and a
 * process dictionary.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace quameVik.CoreFoundation
{
	public sealed class WininetManager
	{
		private static string _iTunesPath;

		private static iTunesLoginType _iTunesLoginType;

		public static iTunesLoginType LoginType
		{
			get
			{
				return default(iTunesLoginType);
			}
		}

		public static string UserAgent
		{
			get
			{
				return null;
			}
		}

		public WininetManager()
		{
		}
	}

	public sealed class StorageStream : MemoryStream, IDisposable
	{
		private bool _closed;

		private quameVik.CoreFoundation.IStream _stream;

		internal StorageStream(quameVik.CoreFoundation.IStream stream)
		{
		}

		public override void Close()
		{
		}

		/// <summary>
		/// Because the class lists IDisposable again, this hiding Dispose becomes the IDisposable
		/// implementation, so a using block reaches it, while a call through a Stream-typed
		/// reference reaches the base Dispose instead.
		/// </summary>
		public new void Dispose()
		{
		}

		public override void Flush()
		{
		}

		public override int Read(byte[] buffer, int offset, int count)
		{
			return 0;
		}

		public override long Seek(long offset, SeekOrigin origin)
		{
			return 0L;
		}

		public override void SetLength(long value)
		{
		}

		public void Write(string s)
		{
		}

		public override void Write(byte[] buffer, int offset, int count)
		{
		}

		public override bool CanRead
		{
			get
			{
				return true;
			}
		}

		public override bool CanSeek
		{
			get
			{
				return true;
			}
		}

		public override bool CanWrite
		{
			get
			{
				return true;
			}
		}

		public override long Length
		{
			get
			{
				return 0L;
			}
		}

		public override long Position
		{
			get
			{
				return 0L;
			}
			set
			{
			}
		}
	}
}

namespace quameVik.CoreFoundation.Storage
{
	internal sealed class StorageNativeMethods
	{
		/// <summary>
		/// PreserveSig = false makes the runtime throw on a failing HRESULT and return the native
		/// IStorage out-parameter as the method result.
		/// </summary>
		[DllImport("ole32.dll", EntryPoint = "StgCreateDocfile", PreserveSig = false)]
		[return: MarshalAs(UnmanagedType.Interface)]
		internal static extern quameVik.CoreFoundation.IStorage StgCreateDocfile([MarshalAs(UnmanagedType.LPWStr)] string name, uint mode, uint reserved);

		/// <summary>
		/// With the default PreserveSig, the raw HRESULT comes back as the int, unconverted.
		/// </summary>
		[DllImport("ole32.dll", EntryPoint = "StgIsStorageFile")]
		private static extern int StgIsStorageFile([MarshalAs(UnmanagedType.LPWStr)] string name);

		/// <summary>
		/// Only an HRESULT of 0 (S_OK) counts as true; S_FALSE (1) and any error code both give
		/// false.
		/// </summary>
		public static bool IsStorageFile(string path)
		{
			return StorageNativeMethods.StgIsStorageFile(path) == 0;
		}

		/// <summary>
		/// Priority and exclude are raw pointers, so callers can pass IntPtr.Zero for none;
		/// failures surface as exceptions as with StgCreateDocfile.
		/// </summary>
		[DllImport("ole32.dll", EntryPoint = "StgOpenStorage", PreserveSig = false)]
		[return: MarshalAs(UnmanagedType.Interface)]
		internal static extern quameVik.CoreFoundation.IStorage StgOpenStorage([MarshalAs(UnmanagedType.LPWStr)] string name, IntPtr priority, uint mode, IntPtr exclude, uint reserved);
	}
}

namespace quameVik.CoreFoundation
{
	public static class MediaHelper
	{
		private static Dictionary<int, string> _dictAliveProcess;

		public static string DllFolder
		{
			get
			{
				return null;
			}
		}

		public static string wavstk
		{
			get
			{
				return null;
			}
		}

		public static string faac
		{
			get
			{
				return null;
			}
		}

		public static string BeSweet
		{
			get
			{
				return null;
			}
		}

		public static string ffmpeg
		{
			get
			{
				return null;
			}
		}

		public static double GetWaveDuration(string wavFile)
		{
			return 0.0;
		}

		private static string ReadString(BinaryReader reader, int length)
		{
			return null;
		}

		/// <summary>
		/// The ref arguments let the method report the maximum sample value and sample rate
		/// alongside the returned list, so callers must pass assigned variables.
		/// </summary>
		public static List<int[]> GetWaveData(string wavFile, ref int maxValuePerSample, ref int samplesPerSec)
		{
			return null;
		}

		public static bool CheckPathIsUnknown(string path)
		{
			return true;
		}

		public static Dictionary<int, string> DictAliveProcess
		{
			get
			{
				return null;
			}
			set
			{
			}
		}

		public static void ExitProcess()
		{
		}

		public static void ExitProcess(string UDID)
		{
		}

		/// <summary>
		/// The static constructor runs once before any MediaHelper member is first used, so
		/// _dictAliveProcess already exists by then.
		/// </summary>
		static MediaHelper()
		{
			_dictAliveProcess = new Dictionary<int, string>();
		}
	}
}
