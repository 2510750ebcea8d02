/*
 * Event data for a sync conflict, carrying the source and destination records as untyped objects
 * plus a SelectType and an UnPrompt flag. Every property has a public setter, so any code holding
 * these arguments can change them.
 */
using System;
namespace quameVik.CoreFoundation
{
	public class SyncConflictEventArgs : EventArgs
	{
		private object m_SrcData;

		private object m_DesData;

		private SelectType m_SelectType;

		private bool m_UnPrompt;

		public object SrcData
		{
			get
			{
				return m_SrcData;
			}
			set
			{
				m_SrcData = value;
			}
		}

		public object DesData
		{
			get
			{
				return m_DesData;
			}
			set
			{
				m_DesData = value;
			}
		}

		public SelectType SelectType
		{
			get
			{
				return m_SelectType;
			}
			set
			{
				m_SelectType = value;
			}
		}

		public bool UnPrompt
		{
			get
			{
				return m_UnPrompt;
			}
			set
			{
				m_UnPrompt = value;
			}
		}

		public SyncConflictEventArgs()
		{
		}
	}
}
