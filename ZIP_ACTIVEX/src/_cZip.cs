/*
 * Dual COM interface for building and pruning archives, implemented by cZipClass. Callers queue
 * file specs with AddFileToZip, set DestinationZipFile and options, then call Zip to create the
 * archive or Delete to remove matching entries from it, and read Success and FilesZipCount
 * afterwards.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FHidden)]
	[Guid("16105788-C1CB-4A8A-B18A-010788F524EB")]
	public interface _cZip
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809368)]
		void ClearZipFiles();

		/// <summary>
		/// Returns the number of queued specs, duplicates included.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		int AddFileToZip([In][MarshalAs(UnmanagedType.BStr)] string sSpec);

		/// <summary>
		/// Zip and Delete report failure through Success and progress messages, not a return value.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809370)]
		void Zip();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809371)]
		void Delete();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809373)]
		int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809374)]
		int DeInit();

		[DispId(1745027072)]
		string DestinationZipFile { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027073)]
		bool AddTextComment { get; [param: In] set; }

		[DispId(1745027074)]
		string ZipComment { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027075)]
		bool Encrypt { get; [param: In] set; }

		[DispId(1745027076)]
		string ZipPassword { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027077)]
		string BasePath { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }

		[DispId(1745027078)]
		bool IncludeSystemHiddenFiles { get; [param: In] set; }

		[DispId(1745027079)]
		bool StoreFolders { get; [param: In] set; }

		[DispId(1745027080)]
		bool RecurseDirs { get; [param: In] set; }

		/// <summary>
		/// True only when the last Zip or Delete completed.
		/// </summary>
		[DispId(1745027081)]
		bool Success { get; }

		/// <summary>
		/// Files added by Zip or entries removed by Delete; 0 after a failure.
		/// </summary>
		[DispId(1745027082)]
		int FilesZipCount { get; }
	}
}
