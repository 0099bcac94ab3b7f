using System.Resources;
using System.Reflection;
namespace DataDynamics.ActiveReports.Package
{
	/// <summary>
	/// This class exposes some commonly used functions for the Package.
	/// </summary>
	class Globals
	{
		/// StringResourceManager
		internal static ResourceManager StringResourceManager
		{
			get
			{
				if (stringResourceManager == null)
					stringResourceManager = new ResourceManager("DataDynamics.ActiveReports.Package.Resources.Strings", Assembly.GetExecutingAssembly());
				return stringResourceManager;
			}
		}
		private static ResourceManager stringResourceManager;

		/// <summary>
		/// Retrive resource string for given or corresponding resourceName
		/// </summary>
		/// <param name="resourceName">resourceName can be null</param>
		/// <param name="defaultValue"></param>
		/// <returns></returns>
		internal static string GetString(string resourceName, string defaultValue)
		{
			lock (StringResourceManager)
			{
				string s = StringResourceManager.GetString(resourceName);
				if (s == null || s.Length == 0)
					s = defaultValue;
				return s;
			}
		}
	}
}
