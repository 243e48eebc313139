namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;

	[ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces("ZIP_ACTIVEX.__cUnzip\0\0"), ClassInterface(ClassInterfaceType.None)]
	[Guid("5959491C-50E6-45C9-8B1C-E8EE6D9FD591")]
	public class cUnzipClass : _cUnzip, cUnzip, __cUnzip_Event
	{
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(1610809362)]
		public virtual extern int Unzip([In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sZipFileName, [In][Optional][Out][MarshalAs(UnmanagedType.BStr)] ref string sExtractDir);

		[return: MarshalAs(UnmanagedType.BStr)]
		[DispId(1610809364)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern string GetLastMessage();

		[DispId(1610809365)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey);

		[DispId(1610809366)]
		[MethodImpl(MethodImplOptions.InternalCall)]
		public virtual extern int DeInit();
	}
}
