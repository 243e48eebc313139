/*
 * Two-way operation choice: Extract is 0, ListContents is 1.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("58FB3C3D-0A3C-4705-8AE0-186ACF116182")]
	public enum ZExtractType
	{
		Extract,
		ListContents
	}
}
