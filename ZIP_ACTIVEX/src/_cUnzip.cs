/*
 * Dual COM interface for extracting archives, implemented by cUnzipClass: set ZipFileName and
 * ExtractDir or pass them to Unzip, call Unzip, then read GetLastMessage.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("831D4A36-B3D6-42CB-8B10-ECE49A908106")]
	public interface _cUnzip
	{
		/// <summary>
		/// In cUnzipClass this returns 1 on success and 0 on any failure; null or empty arguments
		/// keep the current property values.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		int Unzip([In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sZipFileName, [In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sExtractDir);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809364)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string GetLastMessage();

		/// <summary>
		/// cUnzipClass ignores sKey; Init only clears the last message and returns 1.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809365)]
		int Init([In][MarshalAs(UnmanagedType.BStr)][Optional] string sKey);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809366)]
		int DeInit();

		[DispId(1745027072)]
		string ZipFileName { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027073)]
		string ExtractDir { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		/// <summary>
		/// When false, entries are written straight into ExtractDir without their folder paths.
		/// </summary>
		[DispId(1745027074)]
		bool HonorDirectories { get; [param: In] set; }
	}
}
