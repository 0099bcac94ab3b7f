using EnvDTE;

namespace DataDynamics.ActiveReports.Design
{
	/// <summary>
	/// Provides the helper methods for accessing the DTE var
	/// </summary>
	class DTEHelper
	{
		/// <summary>
		/// Ctors
		/// </summary>
		public DTEHelper()
		{
		}
		/// <summary>
		/// Get filename from projectItem
		/// </summary>
		/// <param name="projectItem"></param>
		/// <returns></returns>
		public static string GetFileName(ProjectItem projectItem)
		{
			return GetPropertyValue(projectItem, "FileName");
		}

		/// <summary>
		/// Get full path from project
		/// </summary>
		/// <param name="project"></param>
		/// <returns></returns>
		public static string GetFullPath(Project project)
		{
			return GetPropertyValue(project, "FullPath");
		}
		/// <summary>
		/// Get full path from projectItem
		/// </summary>
		/// <param name="projectItem"></param>
		/// <returns></returns>
		public static string GetFullPath(ProjectItem projectItem)
		{
			return GetPropertyValue(projectItem, "FullPath");
		}

		/// <summary>
		/// Get projectitem from a projectItems collection
		/// </summary>
		/// <param name="items"></param>
		/// <param name="name"></param>
		/// <returns></returns>
		public static ProjectItem GetProjectItem(ProjectItems items, string name)
		{
			try
			{
				object o = name;
				return items.Item(o);
			}
			catch 
			{
			}
			return null;
		}

		/// <summary>
		/// Get value from project with Name name
		/// </summary>
		/// <param name="project"></param>
		/// <param name="name"></param>
		/// <returns></returns>
		public static string GetPropertyValue(Project project, string name)
		{
			if (project == null) return string.Empty;

			return GetPropertyValue(project.Properties, name);
		}
		/// <summary>
		/// Get value from projectitem with Name name
		/// </summary>
		/// <param name="projectItem"></param>
		/// <param name="name"></param>
		/// <returns></returns>
		public static string GetPropertyValue(ProjectItem projectItem, string name)
		{
			if (projectItem == null) return string.Empty;

			return GetPropertyValue(projectItem.Properties, name);
		}

		/// <summary>
		/// get value from properties collection with name name
		/// </summary>
		/// <param name="properties"></param>
		/// <param name="name"></param>
		/// <returns></returns>
		private static string GetPropertyValue(Properties properties, string name)
		{
			try
			{
				return (string) properties.Item(name).Value;
			}
			catch 
			{
			}
			return string.Empty;
		}
	}
}
