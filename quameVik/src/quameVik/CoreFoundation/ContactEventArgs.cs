/*
 * Event data carrying a contact's new and old ID strings; the two-argument constructor takes the
 * new ID first, then the old one.
 */
using System;
namespace quameVik.CoreFoundation
{
	public class ContactEventArgs : EventArgs
	{
		private string m_NewID;

		private string m_OldID;

		public string NewID
		{
			get
			{
				return m_NewID;
			}
			set
			{
				m_NewID = value;
			}
		}

		public string OldID
		{
			get
			{
				return m_OldID;
			}
			set
			{
				m_OldID = value;
			}
		}

		public ContactEventArgs()
		{
		}

		public ContactEventArgs(string newID, string oldID)
		{
			m_NewID = newID;
			m_OldID = oldID;
		}
	}
}
