/*
 * Finds old report definitions in each project of the open solution, lets the user pick them in a
 * dialog, backs them up and converts them, then moves the project onto the current reporting
 * assemblies. RunConverter walks the projects, and ProcessProject fills the shared report list
 * through the recursive PopulateReportList before showing the reused RpxForm. The form calls back
 * into ConvertReports, which writes all backups before any report is modified. After each report,
 * a web-kind project has its web.config rewritten; any other project has its references swapped.
 * Both use the two parallel assembly-name tables. Convert is a separate path outside the IDE that
 * records each failure on its report.
 */
using System;
using System.ComponentModel.Design;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Windows.Forms;
using EnvDTE;
using System.IO;
using System.Xml;
using System.Windows.Forms.Design;
using DataDynamics.ActiveReports.Design;
using System.Linq;
using DataDynamics.ActiveReports.Package;
using DataDynamics.ActiveReports.Package.Dialogs;
using System.Collections.Specialized;

namespace DataDynamics.ActiveReports.Converter
{
	public class ARReportConverter : IDisposable
	{
		EnvDTE._DTE					dte;
		IUIService					uiService;
		ServiceContainer			svc;
		RpxForm						rpxForm;
		List<Report>				_rpxFileList;
		string						messageBoxCaption;

		string						version = "8.0";

		#region IndexOfARAssembly
		/// <summary>
		/// Parallel to CurrentAssemblies: the entry at a given index here is replaced by the entry
		/// at the same index there, so both arrays must keep the same length and order.
		/// </summary>
		static readonly string[] OldAssemblies = new string[]
        {"ActiveReports", 
         "ActiveReports.Viewer", 
         "ActiveReports.Design", 
         "ActiveReports.Web", 
         "ActiveReports.Chart", 
         "ActiveReports.Interop", 
         "ActiveReports.PdfExport", 
         "ActiveReports.HtmlExport", 
         "ActiveReports.RtfExport", 
         "ActiveReports.TextExport", 
         "ActiveReports.TiffExport", 
         "ActiveReports.XlsExport", 
         "ActiveReports.Document", 
         "ActiveReports3", 
         "ActiveReports.Design3", 
         "ActiveReports.Viewer3"};

		/// <summary>
		/// A null entry means the old assembly is removed with no replacement; for example index 5
		/// drops the old Interop reference. Both old version-3 names and the unversioned core names
		/// map to the version-6 assemblies.
		/// </summary>
		static readonly string[] CurrentAssemblies =
		{
			"ActiveReports6", 
			"ActiveReports.Viewer6", 
			"ActiveReports.Design6", 
			"ActiveReports.Web", 
			"ActiveReports.Chart", 
			null, 
			"ActiveReports.PdfExport", 
			"ActiveReports.HtmlExport", 
			"ActiveReports.RtfExport", 
			"ActiveReports.TextExport", 
			"ActiveReports.TiffExport", 
			"ActiveReports.XlsExport", 
			"ActiveReports.Document", 
			"ActiveReports6", 
			"ActiveReports.Design6", 
			"ActiveReports.Viewer6"
		};

		/// <summary>
		/// Case-insensitive linear search; the returned index is meant for CurrentAssemblies, and
		/// -1 means the name is not an old reporting assembly.
		/// </summary>
		private static int IndexOfARAssembly(string assemblyName)
		{
			for (int i = 0; i < OldAssemblies.Length; i++)
				if (string.Compare(assemblyName, OldAssemblies[i], StringComparison.InvariantCultureIgnoreCase) == 0)
					return i;
			return -1;
		}
		#endregion

		/// <summary>
		/// Only valid after a list has been created by PopulateReportList or ProcessProject; the
		/// read-only wrapper still reflects later additions and the clear done after the dialog
		/// closes.
		/// </summary>
		internal IList<Report> ReportList
		{
			get
			{
				return _rpxFileList.AsReadOnly();
			}
		}

		#region Constructor & Disposal
		internal ARReportConverter(EnvDTE.DTE dte, IUIService uiService)
		{
			if (dte == null)
				throw new ArgumentNullException("dte");
			if (uiService == null)
				throw new ArgumentNullException("uiService");

			this.svc = new ServiceContainer();

			this.dte = (EnvDTE._DTE)dte;
			this.uiService = uiService;

			// Replaces the field's initial "8.0" with the running IDE's version, which every
			// Report is created with.
			this.version = dte.Version;
			this.messageBoxCaption = Resources.ARCONVERTER;
		}

		public void Dispose()
		{
			if (rpxForm != null)
			{
				rpxForm.Dispose();
			}

			dte = null;
			svc = null;
			uiService = null;
			version = null;
			messageBoxCaption = null;

			if (_rpxFileList != null)
			{
				_rpxFileList.Clear();
				_rpxFileList = null;
			}
		}
		#endregion

		internal void RunConverter()
		{
			Cursor previousCursor = Cursor.Current;
			try
			{
				Cursor.Current = Cursors.WaitCursor;

				Projects projects = dte.Solution.Projects;

				if (projects == null || projects.Count < 1)
				{
					uiService.ShowMessage(Resources.CONVERTERNOSOLUTION, messageBoxCaption);
					return;
				}

				this.ProcessProjects(projects);
			}
			finally
			{
				Cursor.Current = previousCursor;
			}
		}

		/// <summary>
		/// Projects whose ProjectItems is null are skipped. Each remaining project gets its own
		/// dialog, shown one after another.
		/// </summary>
		bool ProcessProjects(Projects projects)
		{
			foreach (Project project in projects)
			{
				ProjectItems projectItems = project.ProjectItems;

				if (projectItems != null && projectItems.ContainingProject != null)
					ProcessProject(projectItems.ContainingProject);
			}

			return true;
		}

		/// <summary>
		/// Recursive scan that appends to _rpxFileList. Any exception while inspecting one item is
		/// swallowed and only that item is skipped, so one bad item does not stop the scan.
		/// </summary>
		private void PopulateReportList(ProjectItems projectItems)
		{
			foreach (ProjectItem projectItem in projectItems)
			{
				try
				{
					if (projectItem.Properties == null)
						continue;

					Properties properties = projectItem.Properties;
					if (properties == null)
						continue;

					string fileName = projectItem.FileNames[0];

					// Items of these two kinds are not examined as reports; their children are
					// scanned recursively instead.
					if (projectItem.Kind == Constants.vsProjectItemKindPhysicalFolder || projectItem.Kind == Constants.vsProjectItemKindVirtualFolder)
					{
						PopulateReportList(projectItem.ProjectItems);
						continue;
					}

					// An .RPX item only counts when one of its children has a code model, i.e. it
					// has a code-behind file nested under it.
					Predicate<ProjectItem> match = delegate(ProjectItem pi)
					{
						//if there is no child node in the ProjectItem then that means there is no code behind file
						if (pi.ProjectItems == null || pi.ProjectItems.Count == 0)	// We could get NULL here (like in VWD projects)
							return false;

						foreach (ProjectItem childItem in pi.ProjectItems)
						{
							if (childItem.FileCodeModel != null)
							{
								//this is our code behind file
								return true;
							}
						}
						return false;
					};

					// Because && binds tighter than ||, an item also qualifies whenever
					// Report.ContainsReportToConvert accepts it, whatever its extension or
					// children.
					if (fileName.EndsWith(".RPX", StringComparison.InvariantCultureIgnoreCase) && match(projectItem) ||
						Report.ContainsReportToConvert(projectItem))
					{
						// In web projects the code-behind is not nested under the report, so it is
						// searched for among the siblings.
						if (ProjectHelper.IsWebProject(projectItem))
						{
							ProjectItem codeBehindItem = null;
							foreach (ProjectItem item in projectItems)
							{
								if (item != null && item != projectItem)
								{
									string sName = item.FileNames[0];
									//The Code Behind file must have the same name as the .RPX 
									//file. Like Reportname.RPX.vb
									if (sName != fileName && sName.StartsWith(fileName))
									{
										codeBehindItem = item;
										break;
									}
								}
							}

							_rpxFileList.Add(Report.GetReport(fileName, projectItem, codeBehindItem, version, svc, uiService));
						}
						else
						{
							_rpxFileList.Add(Report.GetReport(fileName, projectItem, version, svc, uiService));
						}
					}
				}
				catch
				{ }
			}
		}
		/// <summary>
		/// Starts each project with a fresh list, so reports never carry over between projects.
		/// </summary>
		private bool ProcessProject(Project project)
		{
			_rpxFileList = new List<Report>();

			PopulateReportList(project);

			// A project with no candidates gets a message and no dialog, and the loop moves on to
			// the next project.
			if (_rpxFileList.Count == 0)
			{
				uiService.ShowMessage(string.Format(Resources.CONVERTERNORPXFILES, project.Name), messageBoxCaption);
				return false;
			}

			//show ourForm
			if (rpxForm == null)
				rpxForm = new RpxForm(this);
            rpxForm.SetReports(_rpxFileList);
			rpxForm.SetProject(project);
			uiService.ShowDialog(rpxForm);
				
			//Clean up
			foreach (Report r in _rpxFileList)
				r.Dispose();

			_rpxFileList.Clear();
			rpxForm.SetProject(null);

			return true;
		}

		internal void PopulateReportList(Project project)
		{
			if (_rpxFileList == null)
				_rpxFileList = new List<Report>();
			PopulateReportList(project.ProjectItems);
		}

		#region ChangeReferences
		/// <summary>
		/// The references are rebuilt from the installed library folder. With no install path in
		/// the registry, or no project or references, nothing is changed.
		/// </summary>
		internal static void ChangeReferences(VSLangProj.VSProject project)
		{
			Microsoft.Win32.RegistryKey rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\GrapeCity\\ActiveReports 6");
			if (rk == null)	// No ActiveReports installed
				return;

			string arInstallPath = rk.GetValue("InstallPath") as string;
			rk.Close();
			if (arInstallPath == null)
				return;

			if (project == null)
				return;

			VSLangProj.References references = project.References;
			if (references == null)
				return;

			ArrayList refObjects = new ArrayList();
			StringCollection newAssemblies = new StringCollection();

			foreach (VSLangProj.Reference reference in references)
			{
				if (reference == null)
					continue;

				int asmIndex = IndexOfARAssembly(reference.Name);
				if (asmIndex != -1)
				{
					// References to remove are collected first and removed after the enumeration,
					// so the References collection is not changed while it is being iterated.
					refObjects.Add(reference);
					if (CurrentAssemblies[asmIndex] != null)
						newAssemblies.Add(string.Format("{0}.dll", CurrentAssemblies[asmIndex]));
				}
			}

			//conditionally add ActiveReports.Document which maybe spread across several
			//assemblies
			if (!newAssemblies.Contains("ActiveReports.Document.dll"))
				newAssemblies.Add("ActiveReports.Document.dll");

			//Remove old references
			int count = refObjects.Count;
			for (int i = 0; i < count; i++)
			{
				VSLangProj.Reference reference = refObjects[i] as VSLangProj.Reference;
				if (reference != null)
					reference.Remove();
			}

			//Add new references
			foreach (string asmName in newAssemblies)
				references.Add(arInstallPath + Path.DirectorySeparatorChar + asmName);

			refObjects.Clear();
			newAssemblies.Clear();
		}
		#endregion

		/// <summary>
		/// Rewrites the compilation/assemblies section of the web project's web.config. Old
		/// reporting entries are replaced by current ones carrying this add-in's own assembly
		/// version, and a Document entry is guaranteed.
		/// </summary>
		internal static void ModifyWebConfig(Project project)
		{
			ProjectItem webConfig = DTEHelper.GetProjectItem(project.ProjectItems, "web.config");

			if (webConfig == null)
			{
				// With no web.config in the project, one is created from the IDE's item template.
				// Its folder comes from the first IDE install key found, and the current culture's
				// LCID selects the localized template.
				Microsoft.Win32.RegistryKey rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\VisualStudio\8.0");
				if (rk == null)	// try VS 2008
					rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\VisualStudio\9.0");

				string InstallDir;
				if (rk != null)
				{
					InstallDir = rk.GetValue("InstallDir") as string;
					rk.Close();
					string templateFile;
					// The two language GUIDs select the CSharp or VisualBasic template path; any
					// other language throws, so nothing is written.
					switch (project.CodeModel.Language)
					{
						case CodeModelLanguageConstants.vsCMLanguageCSharp: templateFile = InstallDir + "ItemTemplatesCache\\Web\\CSharp\\" + CultureInfo.CurrentCulture.LCID + "\\WebConfig.zip\\WebConfig.vstemplate"; break;
						case CodeModelLanguageConstants.vsCMLanguageVB: templateFile = InstallDir + "ItemTemplatesCache\\Web\\VisualBasic\\" + CultureInfo.CurrentCulture.LCID + "\\WebConfig.zip\\WebConfig.vstemplate"; break;
						default: throw new ApplicationException("Language currently not supported.");
					}

					webConfig = project.ProjectItems.AddFromTemplate(templateFile, "web.config");
				}
			}

			string webconfigpath = string.Empty;
			string curASMVersion = string.Empty;
			if (webConfig != null)
			{
				webconfigpath = webConfig.FileNames[0];
				curASMVersion = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString();
			}

			// Both values are set together, so this throws exactly when no web.config was found or
			// created.
			if (webconfigpath == string.Empty && curASMVersion == string.Empty) // We could not find or create the web.config file !!
				throw new ApplicationException("Couldn't find or create the web.config file.");

			bool madeChanges = false;
			XmlDocument doc = new XmlDocument();
			doc.XmlResolver = null;
			doc.Load(webconfigpath);

			XmlNamespaceManager nsmgr = null;
			bool hasNamespace = false;
			string uri = doc.DocumentElement.NamespaceURI;
			// When the root element declares a default namespace, unprefixed XPath would not
			// match, so the "bs" prefix is bound to it and used in every query.
			if (uri != String.Empty)
			{
				hasNamespace = true;
				nsmgr = new XmlNamespaceManager(doc.NameTable);
				nsmgr.AddNamespace("bs", uri);
			}

			List<XmlNode> nodesToRemove = new List<XmlNode>();
			List<XmlNode> nodesToAdd = new List<XmlNode>();

			XmlNode assemblies;
			if (hasNamespace)
			{
				assemblies = doc.SelectSingleNode("//bs:system.web/bs:compilation/bs:assemblies", nsmgr);
			}
			else
			{
				assemblies = doc.SelectSingleNode("//system.web/compilation/assemblies", nsmgr);
			}

			// A compilation element without an assemblies child gets an empty one, in the root's
			// namespace, so entries can be added.
			if (assemblies == null)
			{
				XmlNode compilation;
				if (hasNamespace)
					compilation = doc.SelectSingleNode("//bs:system.web/bs:compilation", nsmgr);
				else
					compilation = doc.SelectSingleNode("//system.web/compilation", nsmgr);

				if (compilation != null)
				{
					assemblies = doc.CreateElement(String.Empty, "assemblies", uri);
					compilation.AppendChild(assemblies);
				}
			}


			if (assemblies != null)
			{
				XmlNode documentAssembly = null;

				XmlNodeList assemblyNodes = assemblies.ChildNodes;
				foreach (XmlNode node in assemblyNodes)
				{
					// Comment nodes carry no attributes, so they are skipped before the attribute
					// lookup.
					if (node is XmlComment)
						continue;

					XmlNode assemblyNameAttribute = node.Attributes.GetNamedItem("assembly", "");
					if (assemblyNameAttribute != null)
					{
						string s = assemblyNameAttribute.Value;
						// The simple name is the part before the first comma, e.g. "ActiveReports,
						// Version=..." gives "ActiveReports" (index 0), which becomes
						// "ActiveReports6, Version=<this add-in's version>, ...".
						string name = s.Split(',')[0];
						int index = IndexOfARAssembly(name);

						if (index != -1)
						{
							//remove this add tag
							nodesToRemove.Add(node);

							if (CurrentAssemblies[index] != null)
							{
								XmlNode assemblyNode = doc.CreateElement(String.Empty, "add", uri);
								XmlAttribute assemblyNameAttrib = doc.CreateAttribute(String.Empty, "assembly", String.Empty);

								assemblyNameAttrib.Value = string.Format("{0}, Version={1}, Culture=neutral, PublicKeyToken=CC4967777C49A3FF", CurrentAssemblies[index], curASMVersion);

								assemblyNode.Attributes.Append(assemblyNameAttrib);

								//add the new node
								nodesToAdd.Add(assemblyNode);

								// Remembers that a Document entry is already being added, so the
								// fallback below does not add a second one.
								if (String.Compare(CurrentAssemblies[index], "ActiveReports.Document", StringComparison.InvariantCultureIgnoreCase) == 0)
									documentAssembly = assemblyNode;
							}

							madeChanges = true;
						}
					}
				}

				if (documentAssembly == null)
				{
					XmlNode assemblyNode = doc.CreateElement(String.Empty, "add", uri);
					XmlAttribute assemblyNameAttrib = doc.CreateAttribute(String.Empty, "assembly", String.Empty);

					assemblyNameAttrib.Value = string.Format("{0}, Version={1}, Culture=neutral, PublicKeyToken=CC4967777C49A3FF", "ActiveReports.Document", curASMVersion);

					assemblyNode.Attributes.Append(assemblyNameAttrib);

					//add the new node
					nodesToAdd.Add(assemblyNode);
					madeChanges = true;
				}

				//clean up
				foreach (XmlNode node in nodesToRemove)
				{
					assemblies.RemoveChild(node);
				}

				//add new nodes
				foreach (XmlNode nd in nodesToAdd)
					assemblies.AppendChild(nd);
			}


			// The file is written only when an entry was replaced or added.
			if (madeChanges)
				doc.Save(webconfigpath);
		}

		/// <summary>
		/// Creates a fresh folder beside the given file. If ARConverterBackup and
		/// ARConverterBackup1 already exist, ARConverterBackup2 is created.
		/// </summary>
		private static string CreateUniqueBackupFolder(string path)
		{
			string dirName = Path.GetDirectoryName(path);
			string newpath = Path.Combine(dirName, "ARConverterBackup");
			if (Directory.Exists(newpath))
			{
				int i = 1;
				while (Directory.Exists(newpath + i))
					i++;
				newpath += i;
			}
			Directory.CreateDirectory(newpath);
			return newpath;
		}

		/// <summary>
		/// The dictionary keys are either Project objects or directory strings, so each project,
		/// and each outside folder holding reports, gets one backup folder per run. The project
		/// file itself is copied only for projects that are not of the web kind.
		/// </summary>
		private static void CreateBackupFiles(IList reports)
		{
			Dictionary<object, string> backup = new Dictionary<object, string>();
			foreach (Report report in reports)
			{
				Project p = report.ContainingProject;
				string projectFullName = p.FileName;

				string folderName;
				if (!backup.TryGetValue(p, out folderName))
				{
					folderName = CreateUniqueBackupFolder(projectFullName);
					backup.Add(p, folderName);
					if (p.Kind.ToUpper().CompareTo(GuidList.StrProjectKindWeb) != 0)
						File.Copy(projectFullName, Path.Combine(folderName, Path.GetFileName(projectFullName)));
				}

				string backupFile;
				string projectDir = Path.GetDirectoryName(projectFullName);
				if (report.RpxFileName.Contains(projectDir))
				{
					// RPX is under the project
					backupFile = folderName + report.RpxFileName.Replace(projectDir, "");
				}
				else
				{
					// A report outside the project directory is backed up next to its own folder,
					// and folderName now points there.
					if (!backup.TryGetValue(Path.GetDirectoryName(report.RpxFileName), out folderName))
					{
						folderName = CreateUniqueBackupFolder(report.RpxFileName);
						backup.Add(Path.GetDirectoryName(report.RpxFileName), folderName);
					}

					backupFile = Path.Combine(folderName, Path.GetFileName(report.RpxFileName));
				}
				if (!Directory.Exists(Path.GetDirectoryName(backupFile)))
				{
					Directory.CreateDirectory(Path.GetDirectoryName(backupFile));
				}
				File.Copy(report.RpxFileName, backupFile);

				if (!string.IsNullOrEmpty(report.CodeFileName))
				{
					// The code-behind goes beside the report's own backup, in its subfolder.
					backupFile = Path.Combine(Path.GetDirectoryName(backupFile), Path.GetFileName(report.CodeFileName));
					File.Copy(report.CodeFileName, backupFile);
				}
			}
		}

		/// <summary>
		/// Backups for every report are written before any report is modified. If backing up
		/// throws, the outer catch reports it and no conversion starts.
		/// </summary>
		internal void ConvertReports(IList reports, ProgressBar progressBar)
		{
			if (reports == null)
				throw new ArgumentNullException("reports");

			try
			{
				//first create all the backup files.
				CreateBackupFiles(reports);

				foreach (Report report in reports)
				{
					// A failure on one report is shown and the loop continues with the next. The
					// project update runs once per report, so a project with several reports is
					// updated repeatedly.
					try
					{
						// Modify the report
						report.Modify();

						//check to see what type of project we are modifying
						//if Web then modify web.config
						//else modify references
						if (report.ContainingProject.Kind.ToUpper().CompareTo(GuidList.StrProjectKindWeb) == 0)
							ModifyWebConfig(report.ContainingProject);
						else
							ChangeReferences(report.ContainingProject.Object as VSLangProj.VSProject);
					}
					catch (Exception ex)
					{
						uiService.ShowMessage(string.Format(Resources.REPORTFAILEDTOCONVERT,
							report.RpxFileName, ex.Message), messageBoxCaption);
					}
					finally
					{
						// The progress bar is stepped even when a report fails. DoEvents lets the
						// dialog repaint during this loop.
						progressBar.PerformStep();
						Application.DoEvents();
					}
				}
			}
			catch (Exception ex)
			{
				uiService.ShowMessage(string.Format(Resources.REPORTFAILEDTOCONVERT,
					string.Join(", ", reports.Cast<Report>().Select(r => r.RpxFileName)), ex.Message), messageBoxCaption);
			}
		}

		/// <summary>
		/// Used outside the IDE. Each failure is stored as text in the report's Error instead of
		/// being shown, so the caller must check it afterwards.
		/// </summary>
		public static void Convert(ArrayList list)
		{
			if (list == null || list.Count < 1)
				return;

			foreach (Report report in list)
			{
				try
				{
					report.ModifyNonVS();
				}
				catch (Exception ex)
				{
					report.Error = ex.ToString();
				}
			}
		}
	}
}
