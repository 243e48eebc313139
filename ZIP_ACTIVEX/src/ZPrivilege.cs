/*
 * Three-way choice: Ignore is 0, ACL 1, Privileges 2.
 */
namespace ZIP_ACTIVEX
{
	using System;
	using System.Runtime.InteropServices;

	[Guid("50BFD1C9-DC48-4509-8D82-D76508015FCA")]
	public enum ZPrivilege
	{
		Ignore,
		ACL,
		Privileges
	}
}
