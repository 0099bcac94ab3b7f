/*
 * Finds the classes whose full name equals a given name by walking the code models of project
 * items, and tells whether an item belongs to a web project. FindCodeElements stores the name in a
 * static field, then the Pick methods walk items, their nested items and each file's code elements
 * depth-first, with MatchCodeElement reading that field during the walk. Matches come back in walk
 * order, with no duplicates removed.
 */
namespace DataDynamics.ActiveReports.Design
{
	using System;
    using EnvDTE;
    using System.Collections;

	internal static class ProjectHelper
	{
        static ProjectHelper()
		{
			filterTypeName = "";
		}

		public static CodeType[] FindCodeElements(ProjectItem projectItem, string filterTypeName)
		{
			// The filter lives in shared static state, so it must be set before the walk; the
			// latest call's name is the one every match is tested against.
			ProjectHelper.filterTypeName = filterTypeName;

            ArrayList elements = new ArrayList();
            PickCodeElements(projectItem, elements);
            return (CodeType[])elements.ToArray(typeof(CodeType));
		}

        public static CodeType[] FindCodeElements(ProjectItems projectItems, string filterTypeName)
		{
			ProjectHelper.filterTypeName = filterTypeName;

			ArrayList elements = new ArrayList();
            PickCodeElements(projectItems, elements);

			// Only elements that passed MatchCodeElement as a CodeType are ever added, so each
			// copy here is non-null, just as with the typed ToArray in the other overload.
			CodeType[] elem = new CodeType[elements.Count];
			for(int i = 0; i < elements.Count; i++)
			{
				elem[i] = elements[i] as CodeType;
			}
			return elem;
		}

		public static bool IsWebProject(IServiceProvider provider)
		{
			if(provider == null)
			{
				return false;
			}

			ProjectItem pItem = provider.GetService(typeof(ProjectItem)) as ProjectItem;
			return IsWebProject(pItem);
		}

		public static bool IsWebProject(ProjectItem item)
		{
			if(item == null || item.ContainingProject == null)
				return false;

			// Kind is upper-cased because the web kind constant is written in upper case, making
			// the comparison case-insensitive.
			if(item.ContainingProject.Kind.ToUpper().CompareTo(DataDynamics.ActiveReports.Package.GuidList.StrProjectKindWeb) == 0)
			{
				return true;
			}
			return false;
		}

		private static bool MatchCodeElement(CodeType codeType)
		{	
            if (codeType == null || codeType.Kind != vsCMElement.vsCMElementClass)
				return false;

			// Exact, case-sensitive full-name match: a class split across several files can be
			// returned once per file.
			return (codeType.FullName == filterTypeName);
		}

		private static void PickCodeElements(ProjectItem projectItem, ArrayList elements)
        {
            // Items without a usable code model can throw here; the failure is swallowed and that
            // item simply adds nothing.
            try
            {
                if (projectItem != null)
			    {
				    FileCodeModel model = projectItem.FileCodeModel;
                    if (model != null)
                    {
                        CodeElements codeElements = model.CodeElements;
                        if (codeElements != null)
                        {
                            PickCodeTypeElements(codeElements, elements);
                        }
                    }
                }
			}
			catch
			{
			}
        }

        private static void PickCodeElements(ProjectItems projectItems, ArrayList elements)
		{
            if (projectItems != null)
            {
                // Automation collections are indexed from 1, so the loop runs from 1 to Count
                // inclusive.
                for (int i = 1; i <= projectItems.Count; i++)
                {
                    ProjectItem projectItem = projectItems.Item(i);
                    PickCodeElements(projectItem, elements);
                    // Recurses into nested items such as folders; a null collection is ignored by
                    // the guard above.
                    PickCodeElements(projectItem.ProjectItems, elements);
                }
            }
        }

        private static void PickCodeTypeElements(CodeElements codeElements, ArrayList itemList)
        {
            for (int i = 1; i <= codeElements.Count; i++)
            {
                CodeElement codeElement = codeElements.Item(i);
                if (MatchCodeElement(codeElement as CodeType))
                    itemList.Add(codeElement);
                // A failure while descending into one element skips only that subtree; the
                // remaining siblings are still walked.
                try
                {
                    CodeNamespace codeNamespace = codeElement as CodeNamespace;
                    // Namespaces expose their types through Members, while other elements use
                    // Children, which is how nested classes are also reached.
                    CodeElements elements = codeNamespace != null ? codeNamespace.Members : codeElement.Children;
                    if (elements != null) 
                        PickCodeTypeElements(elements, itemList);
                }
                catch { }
            }
        }

        private static string filterTypeName;
	}
}
