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

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		int AddFileToZip([In][MarshalAs(UnmanagedType.BStr)] string sSpec);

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
	}
}
