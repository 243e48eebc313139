namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("5A29B683-A35A-47EB-9F46-14E2786C3C35"), ComSourceInterfaces("ZIP_ACTIVEX.__cZip\0\0"), ClassInterface(ClassInterfaceType.None)]
	public class cZipClass : _cZip, cZip, __cZip_Event
	{
		[DispId(1610809368)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void ClearZipFiles();

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809369)]
		public virtual extern int AddFileToZip([In][MarshalAs(UnmanagedType.BStr)] string sSpec);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809370)]
		public virtual extern void Zip();

		[DispId(1610809371)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern void Delete();

		[DispId(1610809373)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey);

		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809374)]
		public virtual extern int DeInit();
	}
}
