/*
 * Joins the zip methods and events into one COM interface; its CoClass attribute lets new cZip()
 * create a cZipClass.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComImport, Guid("16105788-C1CB-4A8A-B18A-010788F524EB"), CoClass(typeof(cZipClass))]
	public interface cZip : _cZip, __cZip_Event
	{
	}
}
