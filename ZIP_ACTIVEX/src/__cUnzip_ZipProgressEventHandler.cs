/*
 * Progress handler signature, receiving one status message per call.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComVisible(false)]
	public delegate void __cUnzip_ZipProgressEventHandler([In][MarshalAs(UnmanagedType.BStr)] string sMessage);
}
