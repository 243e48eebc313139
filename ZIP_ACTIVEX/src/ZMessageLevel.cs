/*
 * Three-level message setting: All is 0, Less 1, NoMessages 2.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("1D7E41C4-B907-4F56-92E0-A6F7CDC1C543")]
	public enum ZMessageLevel
	{
		All,
		Less,
		NoMessages
	}
}
