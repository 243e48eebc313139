/*
 * Exposes the zip COM object's Cancel and ZipProgress events to .NET through its event provider.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComVisible(false), ComEventInterface(typeof(__cZip), typeof(__cZip_EventProvider))]
	public interface __cZip_Event
	{
		event __cZip_CancelEventHandler Cancel;

		event __cZip_ZipProgressEventHandler ZipProgress;
	}
}
