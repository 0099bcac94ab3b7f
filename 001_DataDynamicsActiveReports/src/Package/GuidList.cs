namespace DataDynamics.ActiveReports.Package
{
	using System;

	/// <summary>
	/// This class is used to cache the Guids. Find all your Guids defined in various places  in ActiveReports 6. 
	/// </summary>
	class GuidList
	{
		public static readonly Guid guidARVsPackagePkg = new Guid(guidStrARVsPackagePkg);
		public static readonly Guid guidARVsPackageCmdSet = new Guid("{B5269AD8-5D9C-4422-9B1A-EC9F656AA86B}");
		public static Guid guidToolWindowPersistance = new Guid("{f50f867a-32fe-4bcb-8065-ff27fe5ffbb7}");
		public static readonly Guid guidEditorFactory = new Guid(guidEditorFactoryString);

		// VSStd imports a couple of commands
		public static readonly Guid guidVSStd97 = new Guid("{5efc7975-14bc-11cf-9b2b-00aa00573819}");

		// VSLangProj imports a couple of commands
		public static readonly Guid guidCSharp = new Guid("{FAE04EC1-301F-11d3-BF4B-00C04F79EFBC}");
		public static readonly Guid guidVB = new Guid("{164B10B9-B200-11D0-8C61-00A0C91E29D5}");
		// Strings of Guid. Do not use directly.
		public const string guidStrARVsPackagePkg = "E317E4D1-0C60-49f1-B7E2-E46A5015BF6C";
		public const string guidStrCommandUIContext = "f1536ef8-92ec-443c-9ed7-fdadf150da82";
		public const string guidStrReportToolwindowPane = "3066656A-3D13-45ad-8588-6851D7534287";
		public const string guidEditorFactoryString = "87B15C40-DD92-428d-9B59-C5A673485608";
		public const string StrProjectKindWeb = "{E24C65DC-7377-472B-9ABA-BC803B73C61A}";
	}
}
