/*
 * Reads a chunk header, a 16-bit type followed by a 32-bit chunk size, and builds the chunk object
 * that type selects. Header holds these two values and is the base of each chunk class that read
 * returns. read passes the reader, type and size to the subclass constructor, with the reader
 * positioned just after the two header fields.
 */
using Microsoft.VisualBasic.CompilerServices;
namespace quameVik.Android
{
	public class Header
	{
		public static short TYPE_NONE = -1;
		public static short TYPE_TABLE = 2;
		public static short TYPE_PACKAGE = 512;
		public static short TYPE_TYPE = 514;
		public static short TYPE_CONFIG = 513;
		public short type;
		public int chunkSize;
		
		public Header(short type, int size)
		{
			this.type = type;
			this.chunkSize = size;
		}
		
		public static Header read(ARSCBinaryReader ins)
		{
			short type = ins.readShort();
			int chunkSize = ins.readInt();
			switch (type)
			{
				
				case 514: 
				{
					ARSCBinaryReader tmp = ins;
					return new ResTypeSpec(tmp, type, chunkSize);
				}
				
				case 512: 
				{
					ARSCBinaryReader tmp_2 = ins;
					return new ResPackage(tmp_2, type, chunkSize);
				}
				
				case 513: 
				{
					ARSCBinaryReader tmp_3 = ins;
					return new ResConfig(tmp_3, type, chunkSize);
				}
				
				case 2: 
				{
					ARSCBinaryReader tmp_4 = ins;
					return new ResTable(tmp_4, type, chunkSize);
				}
				
				// Any other type value, TYPE_NONE included, yields null, so callers must check the
				// result before using it.
				default: 
				{
					return null;
				}
				
			}
		}
	} // end of class Header
} // end of namespace quameVik.Android
