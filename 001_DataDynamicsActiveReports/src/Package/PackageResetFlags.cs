using System;

namespace DataDynamics.ActiveReports.Package
{
	/// <summary>
	/// Denotes the state of the package BL changed.
	/// </summary>
	[Flags]
	enum PackageResetFlags
	{
		ToolboxItems	= 0x0001,
		ToolboxSetup	= 0x0002, //tab setup changed,
		AddStdPreviewer = 0x0004
	}
}
