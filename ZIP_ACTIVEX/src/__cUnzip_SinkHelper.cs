/*
 * COM sink that an event provider advises on a connection point: it forwards each incoming call to
 * the single delegate it holds and ignores calls whose delegate is unset, while m_dwCookie keeps
 * the Advise cookie needed to unadvise it.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
	public sealed class __cUnzip_SinkHelper : __cUnzip
	{
		public __cUnzip_CancelEventHandler m_CancelDelegate;
		
		public __cUnzip_ZipProgressEventHandler m_ZipProgressDelegate;
		
		public int m_dwCookie;

		public void Cancel(string sMsg, ref bool bCancel)
		{
			if (m_CancelDelegate != null)
			{
				m_CancelDelegate(sMsg, ref bCancel);
			}
		}

		public void ZipProgress(string sMessage)
		{
			if (m_ZipProgressDelegate != null)
			{
				m_ZipProgressDelegate(sMessage);
			}
		}

		internal __cUnzip_SinkHelper()
		{
			m_dwCookie = 0;
			m_CancelDelegate = null;
			m_ZipProgressDelegate = null;
		}
	}
}
