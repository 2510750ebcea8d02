/*
 * Builds the event plumbing and helpers for getting files onto a device. An abstract base class
 * exposes four events whose handler lists are changed under a lock. The event-argument classes
 * carry file lists, a result (a flag, or a string dictionary), a media kind or an icon.
 * DragDropHelper declares Win32 and OLE imports. Its static constructor fills a static map from
 * file names to folder paths: each file in a folder under application data is read as UTF-8 and
 * passed to SearchXml, and the result is kept if it names an existing directory, or else resolved
 * as a known-folder GUID.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Text;

namespace quameVik
{
	namespace CoreFoundation
	{
		public abstract class DeviceFunction
		{
			private Image deviceIcon;

			/// <summary>
			/// Backing delegate for DeviceIconEvent. It stays null until the first handler is added
			/// and is written only inside the synchronized accessors below.
			/// </summary>
			private EventHandler<FuncDeviceIconEventArgs> deviceIconEvent;

			private EventHandler<FuncAppFilesEventArgs> installApplicationEvent;

			private EventHandler<FuncMediaFilesEventArgs> addMediaEvent;

			private EventHandler<FuncFilesEventArgs> addWallpaperEvent;

			public event EventHandler<FuncDeviceIconEventArgs> DeviceIconEvent
			{
				// Synchronized on an instance accessor locks the instance, so concurrent
				// add/remove calls on one object run one at a time. Delegate.Combine builds a new
				// delegate, so a caller already holding the old list is unaffected.
				[MethodImpl(MethodImplOptions.Synchronized)]
				add
				{
					this.deviceIconEvent = (EventHandler<FuncDeviceIconEventArgs>) System.Delegate.Combine(this.deviceIconEvent, value);
				}
				[MethodImpl(MethodImplOptions.Synchronized)]
				remove
				{
					// Delegate.Remove drops the last matching occurrence of value. Once no
					// handlers remain it returns null, so the field goes back to null.
					this.deviceIconEvent = (EventHandler<FuncDeviceIconEventArgs>) System.Delegate.Remove(this.deviceIconEvent, value);
				}
			}

			public event EventHandler<FuncAppFilesEventArgs> InstallApplicationEvent
			{
				[MethodImpl(MethodImplOptions.Synchronized)]
				add
				{
					this.installApplicationEvent = (EventHandler<FuncAppFilesEventArgs>) System.Delegate.Combine(this.installApplicationEvent, value);
				}
				[MethodImpl(MethodImplOptions.Synchronized)]
				remove
				{
					this.installApplicationEvent = (EventHandler<FuncAppFilesEventArgs>) System.Delegate.Remove(this.installApplicationEvent, value);
				}
			}

			public event EventHandler<FuncMediaFilesEventArgs> AddMediaEvent
			{
				[MethodImpl(MethodImplOptions.Synchronized)]
				add
				{
					this.addMediaEvent = (EventHandler<FuncMediaFilesEventArgs>) System.Delegate.Combine(this.addMediaEvent, value);
				}
				[MethodImpl(MethodImplOptions.Synchronized)]
				remove
				{
					this.addMediaEvent = (EventHandler<FuncMediaFilesEventArgs>) System.Delegate.Remove(this.addMediaEvent, value);
				}
			}

			public event EventHandler<FuncFilesEventArgs> AddWallpaperEvent
			{
				[MethodImpl(MethodImplOptions.Synchronized)]
				add
				{
					this.addWallpaperEvent = (EventHandler<FuncFilesEventArgs>) System.Delegate.Combine(this.addWallpaperEvent, value);
				}
				[MethodImpl(MethodImplOptions.Synchronized)]
				remove
				{
					this.addWallpaperEvent = (EventHandler<FuncFilesEventArgs>) System.Delegate.Remove(this.addWallpaperEvent, value);
				}
			}
		}

		public class FuncDeviceIconEventArgs: EventArgs
		{
			private Image deviceIcon;

			public Image DeviceIcon
			{
				[MethodImpl(MethodImplOptions.NoInlining)]
				get
				{
					return this.deviceIcon;
				}
				[MethodImpl(MethodImplOptions.NoInlining)]
				set
				{
					this.deviceIcon = value;
				}
			}
		}

		/// <summary>
		/// The `new` Result hides the inherited bool Result with a separate field. Code that sees
		/// this object as FuncFilesEventArgs reads the bool; code that sees it as
		/// FuncAppFilesEventArgs reads the dictionary.
		/// </summary>
		public class FuncAppFilesEventArgs: FuncFilesEventArgs
		{
			private Dictionary<string, string> result;

			public new Dictionary<string, string> Result
			{
				[MethodImpl(MethodImplOptions.NoInlining)]
				get
				{
					return this.result;
				}
				[MethodImpl(MethodImplOptions.NoInlining)]
				set
				{
					this.result = value;
				}
			}
		}

		public class FuncMediaFilesEventArgs: FuncFilesEventArgs
		{
			private MediaKind mediaKind;

			public MediaKind MediaKind
			{
				[MethodImpl(MethodImplOptions.NoInlining)]
				get
				{
					return this.mediaKind;
				}
				[MethodImpl(MethodImplOptions.NoInlining)]
				set
				{
					this.mediaKind = value;
				}
			}
		}

		/// <summary>
		/// Base event data. Files stays null and Result stays false until a handler or caller sets
		/// them.
		/// </summary>
		public class FuncFilesEventArgs: EventArgs
		{
			private List<string> files;

			private bool result;

			public List<string> Files
			{
				[MethodImpl(MethodImplOptions.NoInlining)]
				get
				{
					return this.files;
				}
				[MethodImpl(MethodImplOptions.NoInlining)]
				set
				{
					this.files = value;
				}
			}

			public bool Result
			{
				[MethodImpl(MethodImplOptions.NoInlining)]
				get
				{
					return this.result;
				}
				[MethodImpl(MethodImplOptions.NoInlining)]
				set
				{
					this.result = value;
				}
			}
		}

		public partial class DragDropHelper
		{
			/// <summary>
			/// Keys come from Path.GetFileName of files listed in one directory, so they cannot
			/// repeat within a single scan. Values are folder paths.
			/// </summary>
			private static Dictionary<string, string> libraryFolders;

			private static object shellObject;

			[DllImport("user32.dll", EntryPoint = "GetParent")]
			public static extern IntPtr GetParent(IntPtr hWndParent);

			[DllImport("user32.dll", EntryPoint = "GetForegroundWindow")]
			public static extern IntPtr GetForegroundWindow();

			[DllImport("user32.dll", EntryPoint = "FindWindow")]
			public static extern IntPtr FindWindow(string className, string windowText);

			[DllImport("user32.dll", EntryPoint = "FindWindowEx")]
			public static extern IntPtr FindWindowEx(IntPtr hWndParent, IntPtr hWndChild, string className, string windowText);

			[DllImport("user32.dll", EntryPoint = "EnumWindows")]
			public static extern IntPtr EnumWindows(IntPtr hCallBack, IntPtr hParam);

			[DllImport("user32.dll", EntryPoint = "EnumChildWindows")]
			public static extern IntPtr EnumChildWindows(IntPtr hWndParent, IntPtr hCallBack, IntPtr hParam);

			/// <summary>
			/// VBByRefStr lets native code write into the passed string. The string must already
			/// hold at least nSize characters to act as the buffer.
			/// </summary>
			[DllImport("user32.dll", EntryPoint = "GetClassName")]
			public static extern int GetClassName(IntPtr hWnd, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpReturnedString, int nSize);

			[DllImport("user32.dll", EntryPoint = "GetWindowText")]
			public static extern int GetWindowText(IntPtr hWnd, [MarshalAs(UnmanagedType.VBByRefStr)] ref string lpReturnedString, int nSize);

			/// <summary>
			/// LPStruct passes a pointer to the GUID. On success hPath receives a task-allocator
			/// string that the caller must free with FreeCoTaskMem.
			/// </summary>
			[DllImport("shell32.dll", EntryPoint = "SHGetKnownFolderPath")]
			public static extern int SHGetKnownFolderPath([MarshalAs(UnmanagedType.LPStruct)] [In] Guid hGuid, uint dwFlags, IntPtr hToken, ref IntPtr hPath);

			[DllImport("ole32.dll", EntryPoint = "RegisterDragDrop", ExactSpelling = true, SetLastError = false, CharSet = CharSet.Auto)]
			public static extern int RegisterDragDrop(HandleRef hwnd, IOleDropTarget target);

			[DllImport("ole32.dll", EntryPoint = "OleInitialize", ExactSpelling = true, SetLastError = true)]
			private static extern int OleInitialize(int p0);

			[DllImport("ole32.dll", EntryPoint = "OleUninitialize", ExactSpelling = true, SetLastError = true, CharSet = CharSet.Auto)]
			public static extern int OleUninitialize();

			/// <summary>
			/// Runs once, before the type's first use. The outer catch swallows every failure, so
			/// the type still initializes and libraryFolders keeps whatever entries were added
			/// before the error.
			/// </summary>
			static DragDropHelper()
			{
				// Created before the try, so the map exists (possibly empty) even if everything
				// after it fails.
				libraryFolders = new Dictionary<string, string>();
				try
				{
					Type shellType = Type.GetTypeFromCLSID(new Guid(""));
					shellObject = Activator.CreateInstance(shellType);
					string folder = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "");
					// With no such folder, the map stays empty.
					if (!Directory.Exists(folder))
					{
						return;
					}
					foreach (string file in Directory.GetFiles(folder, ""))
					{
						string content = File.ReadAllText(file, Encoding.UTF8);
						string path = SearchXml(content);
						// If the value from SearchXml names an existing directory, it is stored as
						// is.
						if (Directory.Exists(path))
						{
							libraryFolders.Add(Path.GetFileName(file), path);
						}
						else
						{
							// Only a value with exactly one colon goes on. For example "abc:<guid
							// text>" gives two parts and reaches the GUID parse, while "C:\\x"
							// also gives two parts but the Guid constructor throws and the inner
							// catch skips that file. A null path throws here, and the outer catch
							// then ends the whole scan.
							string[] parts = path.Split(new char[] { ':' });
							if (parts.Length == 2)
							{
								try
								{
									Guid folderId = new Guid(parts[1]);
									IntPtr pathPtr = IntPtr.Zero;
									// A return of zero (S_OK) means pathPtr now points to the
									// resolved folder path.
									if (SHGetKnownFolderPath(folderId, 0u, IntPtr.Zero, ref pathPtr) == 0)
									{
										libraryFolders.Add(Path.GetFileName(file), Marshal.PtrToStringUni(pathPtr));
										// Frees the native buffer only after
										// Marshal.PtrToStringUni has copied it into a managed
										// string.
										Marshal.FreeCoTaskMem(pathPtr);
									}
								}
								catch (Exception)
								{
								}
							}
						}
					}
				}
				catch (Exception)
				{
				}
			}
		}
	}
}
