/*
 * Contact picture field that owns the Image held in Photo.
 */
using System.Drawing;
namespace quameVik.CoreFoundation
{
	public class PictureItem : SubItem
	{
		private Image m_Photo;

		public Image Photo
		{
			get
			{
				return m_Photo;
			}
			set
			{
				// Replacing the photo disposes the old image, even when null is assigned, but
				// reassigning the same instance keeps it alive.
				if (m_Photo != null && !object.ReferenceEquals(m_Photo, value))
				{
					m_Photo.Dispose();
				}
				m_Photo = value;
			}
		}

		public PictureItem()
		{
		}

		public void Dispose()
		{
		}
	}
}
