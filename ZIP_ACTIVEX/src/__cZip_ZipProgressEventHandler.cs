/*
 * Progress handler signature, receiving one status message per call.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComVisible(false)]
	public delegate void __cZip_ZipProgressEventHandler([MarshalAs(UnmanagedType.BStr)][In] string sMessage);
}
