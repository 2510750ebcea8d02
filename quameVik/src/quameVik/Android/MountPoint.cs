using System;

namespace quameVik.Android
{
	/// <summary>
	/// Represents a mount point on the device.
	/// </summary>
	public class MountPoint : ICloneable
	{
		/// <summary>
		/// Fields are set only by the constructor, so an instance never changes after it is built.
		/// </summary>
		private string block;
		private string name;
		private string fileSystem;
		private bool isReadOnly;
		
		/// <summary>
		/// The file system block of the mount point.
		/// </summary>
		public string Block {
			get {
				return this.block;
			}
		}
		
		/// <summary>
		/// The name (device file) of the mount point.
		/// </summary>
		public string Name {
			get {
				return this.name;
			}
		}
		
		/// <summary>
		/// The file system type of the mount point.
		/// </summary>
		public string FileSystem {
			get {
				return this.fileSystem;
			}
		}
		
		/// <summary>
		/// True if the mount point is read only.
		/// </summary>
		public bool IsReadOnly {
			get {
				return this.isReadOnly;
			}
		}

		/// <summary>
		/// Initializes the mount point.
		/// </summary>
		public MountPoint (string block, string name, string fs, bool readOnly)
		{
			this.block = block;
			this.name = name;
			this.fileSystem = fs;
			this.isReadOnly = readOnly;
		}
		
		/// <summary>
		/// Converts the mount point to a string object.
		/// </summary>
		/// <returns>
		/// The name (device file) of the mount point.
		/// </returns>
		public override string ToString ()
		{
			// Returns only the name, so two mount points with the same name but different blocks
			// or file systems print the same.
			return name;
		}
		
		/// <summary>
		/// Creates a copy of this instance.
		/// </summary>
		public MountPoint Clone ()
		{
			// A shallow copy is enough because every field is a string or a bool, and neither can
			// be changed in place.
			return new MountPoint (this.block, this.name, this.fileSystem, this.isReadOnly);
		}
		
		/// <summary>
		/// Explicit interface method so callers of the typed Clone get a MountPoint without a cast.
		/// </summary>
		object ICloneable.Clone ()
		{
			return Clone ();
		}
	}
}
