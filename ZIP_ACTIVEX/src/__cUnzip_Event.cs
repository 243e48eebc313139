/*
 * Exposes the unzip COM object's Cancel and ZipProgress events to .NET through its event provider.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComVisible(false), ComEventInterface(typeof(__cUnzip), typeof(__cUnzip_EventProvider))]
	public interface __cUnzip_Event
	{
		event __cUnzip_CancelEventHandler Cancel;

		event __cUnzip_ZipProgressEventHandler ZipProgress;
	}
}
