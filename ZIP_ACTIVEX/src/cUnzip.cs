/*
 * Joins the unzip methods and events into one COM interface; its CoClass attribute lets new
 * cUnzip() create a cUnzipClass.
 */
namespace ZIP_ACTIVEX
{
	using System.Runtime.InteropServices;

	[ComImport, Guid("831D4A36-B3D6-42CB-8B10-ECE49A908106"), CoClass(typeof(cUnzipClass))]
	public interface cUnzip : _cUnzip, __cUnzip_Event
	{
	}
}
