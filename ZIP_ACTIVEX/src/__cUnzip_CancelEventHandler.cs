/*
 * Cancel handler signature: setting bCancel true asks the operation to stop.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComVisible(false)]
	public delegate void __cUnzip_CancelEventHandler([MarshalAs(UnmanagedType.BStr)][In] string sMsg, [In][Out] ref bool bCancel);
}
