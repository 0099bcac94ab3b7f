/*
 * Holds the numeric command IDs the package uses for its menu and toolbar commands. They fall into
 * ranges: low values for text formatting, layout and view commands, 0x537 for the view menu, 0x540
 * onward for report layout and data commands, 0x600 onward for insert and border commands, and
 * 0x800 for the converter. No two share a value.
 */
namespace DataDynamics.ActiveReports.Package
{
	/// <summary>
	/// Contains command ID values.  These IDs must match the IDs defined in
	/// VsMenus.ctc for groups, menus, and commands, and in VsPackage.resx for bitmaps.
	/// </summary>
	class PkgCmdIDList
	{
		/// <summary>
		/// Each combo ID is paired with a Fill ID exactly one above it.
		/// </summary>
		public const uint cmdStyleCombo					= 0x00000012;
		public const uint cmdStyleComboFill				= 0x00000013;
		public const uint cmdFontCombo					= 0x00000014;
		public const uint cmdFontComboFill				= 0x00000015;
		public const uint cmdSizeCombo					= 0x00000016;
		public const uint cmdSizeComboFill				= 0x00000017;
		/// <summary>
		/// The zoom pair sits at 0x39 and 0x3A, apart from the other combos.
		/// </summary>
		public const uint cmdZoomCombo					= 0x00000039;
		public const uint cmdZoomComboFill				= 0x0000003A;
		public const uint cmdBold						= 0x00000018;
		public const uint cmdItalic						= 0x00000019;
		public const uint cmdUnderline					= 0x0000001A;
		public const uint cmdLeftJustify				= 0x0000001B;
		public const uint cmdCenterJustify				= 0x0000001C;
		public const uint cmdRightJustify				= 0x0000001D;
		public const uint cmdFullJustify				= 0x0000001E;
		public const uint cmdBullets					= 0x0000001F;
		public const uint cmdOutdent					= 0x00000020;
		public const uint cmdIndent						= 0x00000021;
		public const uint cmdFontColor					= 0x00000022;
		public const uint cmdLineColor					= 0x00000023;
		public const uint cmdLineStyle					= 0x00000024;
		public const uint cmdToggleViewExplorer			= 0x00000025;
		public const uint cmdViewGrid					= 0x0000002B;
		public const uint cmdReorderGroups				= 0x0000002C;
		public const uint cmdSameWidth					= 0x00000032;
		public const uint cmdSameHeight					= 0x00000033;
		public const uint cmdEditOle					= 0x00000038;

		public const uint cmdViewMenuExplorer			= 0x00000537;

		public const uint cmdRPXConverter				= 0x00000800;

		/// <summary>
		/// These run from 0x540 upward; 0x544 is left unused before the wizard at 0x545.
		/// </summary>
		public const uint cmdReportSaveLayout			= 0x00000540;		
		public const uint cmdReportLoadLayout			= 0x00000541;
		public const uint cmdReportEditDataSource		= 0x00000542;		
		public const uint cmdReportEditSettings			= 0x00000543;
        public const uint cmdReportWizard               = 0x00000545;

		/// <summary>
		/// Consecutive IDs from 0x600 to 0x604.
		/// </summary>
		public const uint cmdInsertPageHF				= 0x00000600;
		public const uint cmdInsertGroupHF				= 0x00000601;
		public const uint cmdInsertReportHF				= 0x00000602;
		public const uint cmdFormatBorder				= 0x00000603;
		public const uint cmdInsertField				= 0x00000604;
    };
}
