/*
 * Dispatch-only event interface that COM clients implement to receive cZipClass's Cancel and
 * ZipProgress events, matched by DispIds 1 and 2.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FHidden)]
	[Guid("88332E51-FA64-4DD4-B9F4-072902634AEC"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
	public interface __cZip
	{
		/// <summary>
		/// bCancel is passed by reference so a sink can set it true, which makes cZipClass abort
		/// Zip or Delete.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1), PreserveSig]
		void Cancel([In][MarshalAs(UnmanagedType.BStr)] string sMsg, [Out][In] ref bool bCancel);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(2), PreserveSig]
		void ZipProgress([MarshalAs(UnmanagedType.BStr)][In] string sMessage);
	}
}
