/*
 * Dispatch-only event interface that COM clients implement to receive cUnzipClass's Cancel and
 * ZipProgress events, matched by DispIds 1 and 2.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport, Guid("B5B59278-3B13-4338-BCEF-F88FA79630E2"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface __cUnzip
	{
		/// <summary>
		/// bCancel is passed by reference so a sink can set it true, which makes cUnzipClass stop
		/// extracting.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1), PreserveSig]
		void Cancel([MarshalAs(UnmanagedType.BStr)][In] string sMsg, [In][Out] ref bool bCancel);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2), PreserveSig]
		void ZipProgress([MarshalAs(UnmanagedType.BStr)][In] string sMessage);
	}
}
