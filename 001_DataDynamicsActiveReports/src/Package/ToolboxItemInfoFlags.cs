/*
 * Combinable bit flags describing toolbox item handling, one distinct bit each.
 */
using System;

namespace DataDynamics.ActiveReports.Package
{
	[Flags]
	enum ToolboxItemInfoFlags
	{
		DELETEBITMAP    = 0x0001,
		DONTPERSIST     = 0x0002,
		CANTREMOVE      = 0x0004,
		IMAGEINDEX      = 0x0008
	}
}
