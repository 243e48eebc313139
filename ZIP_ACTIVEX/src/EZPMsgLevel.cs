/*
 * Three-level message setting whose members take values 0, 1 and 2.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("1E40A106-A93D-42E1-9773-2B77C7E0D5CF")]
	public enum EZPMsgLevel
	{
		ezpAllMessages,
		ezpPartialMessages,
		ezpNoMessages
	}
}
