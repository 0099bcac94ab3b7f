/*
 * Converts ActiveReports report files and their code-behind in a Visual Studio project so the
 * report classes derive from DataDynamics.ActiveReports.ActiveReport and use its FetchEventArgs
 * type. GetReport chooses the C# or VB subclass from the project's code-model language, and that
 * subclass supplies the language-specific code generation through abstract methods. For an .rpx
 * file, Modify reads or creates the code file, splices in generated initialization code, rewrites
 * the file on disk, removes the old project items and re-adds the file with its .resx resource.
 * Any other file is edited in place through the EnvDTE code model. ModifyNonVS performs the same
 * text conversion using disk files alone.
 */
using System;
using System.IO;
using System.Text;
using System.Text.RegularExpressions;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Diagnostics;
using VSLangProj;
using EnvDTE;
using EnvDTE80;

namespace DataDynamics.ActiveReports.Converter
{
    // the following code (2) is depricated in AR3. 
    // AR1
    // ActiveReports.ActiveReport.FetchEventArgs
    // ActiveReports.ActiveReport.FetchEventHandler
    // or
    // AR2
    // DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs
    // DataDynamics.ActiveReports.ActiveReport3.FetchEventHandler
    // should be replaced with AR3
    // DataDynamics.ActiveReports.ActiveReport.FetchEventArgs
    // DataDynamics.ActiveReports.ActiveReport.FetchDataEventHandler  which is depricated. We can remove it if we want to. 

    /// <summary>
    /// Report
    /// </summary>
    internal abstract class Report : IDisposable
    {
        /// <summary>
        /// Base-class names that mark a class as a report. PREVIOUS_AR gathers all four so bases
        /// can be matched against them without regard to case.
        /// </summary>
        protected const string AR1 = "ActiveReport";
        protected const string AR2 = "DataDynamics.ActiveReports.ActiveReport";
        protected const string AR3 = "DataDynamics.ActiveReports.ActiveReport3";
        protected const string AR3_1 = "ActiveReport3";

        /// <summary>
        /// Replacement names. Method bodies have every occurrence of AR3_1 rewritten to
        /// REPLACE_AR_1, so a full reference like DataDynamics.ActiveReports.ActiveReport3.Fields
        /// becomes DataDynamics.ActiveReports.ActiveReport.Fields through the substring match
        /// alone.
        /// </summary>
        protected const string REPLACE_AR = "DataDynamics.ActiveReports.ActiveReport";
        protected const string REPLACE_AR_1 = "ActiveReport";

        /// <summary>
        /// FETCHDATA_3 is the parameter type that ModifyCodeElement searches for, and FETCHDATA_1
        /// is the type it writes in its place.
        /// </summary>
        protected const string FETCHDATA_1 = "DataDynamics.ActiveReports.ActiveReport.FetchEventArgs";
        protected const string FETCHDATA_2 = "DataDynamics.ActiveReports.ActiveReport.FetchEventHandler";
        protected const string FETCHDATA_3 = "DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs";

        // these should be replaced with AR3
        protected const string FETCHDATA_1_REP = "DataDynamics.ActiveReports.ActiveReport.FetchEventArgs";
        protected const string FETCHDATA_2_REP = "DataDynamics.ActiveReports.ActiveReport.FetchEventHandler";
        

        #region fields
        /// <summary>
        /// Backing store for Error. ModifyNonVS writes the exception message here when it has no UI
        /// service to display it.
        /// </summary>
        string error;
        /// <summary>
        /// Taken from the containing project's automation object, so it stays null when that object
        /// is not a VSProject.
        /// </summary>
        protected VSProject vsProject;
        protected Project project;
        protected ProjectItem rpxItem;
        protected string rpxFileName;
        /// <summary>
        /// The internal constructor takes the code-behind item and path from the first child of
        /// rpxItem, and the longer GetReport overload can replace them.
        /// </summary>
        protected ProjectItem codeItem;
        protected string codeFileName;
        protected ServiceContainer svc;
        protected IUIService uiService;
        /// <summary>
        /// Set when ProjectHelper reports that the .rpx item is in a web project. Generated .resx
        /// files then go into App_GlobalResources instead of being nested under the code file.
        /// </summary>
        protected bool vs2005WebProject;

        /// <summary>
        /// Order matters only for which name matches first. Each entry is compared without regard
        /// to case against a base element's Name.
        /// </summary>
        protected static string[] PREVIOUS_AR = new string[]
        {
            AR1,AR2,AR3,AR3_1
        };

        #endregion

        #region properties
        public string RpxFileName
        {
            get { return rpxFileName; }
        }

        public string CodeFileName
        {
            get { return codeFileName; }
        }
        #endregion

        #region methods
        ///<summary>This function determines what type of language the target project is in</summary>
        private static string GetProjectLanguage(Project project)
        {
            // A web project that exposes no code model is treated as C#. Its kind string is
            // upper-cased before being compared with the web project kind constant.
            if (project.CodeModel == null && project.Kind.ToUpper().CompareTo(Package.GuidList.StrProjectKindWeb) == 0)
                return CodeModelLanguageConstants.vsCMLanguageCSharp;

            return project.CodeModel.Language;
        }

        ///<summary>This function determines proper report type and returns them</summary>
         internal static Report GetReport(string rpxFileName, ProjectItem rpxItem, string version, ServiceContainer svc, IUIService uiService)
        {
            // Only the C# and VB language constants map to a subclass. Any other language string
            // falls through to the exception below.
            switch (GetProjectLanguage(rpxItem.ContainingProject))
            {
                case CodeModelLanguageConstants.vsCMLanguageCSharp:
                    return new CSharpReport(rpxFileName, rpxItem, version, svc, uiService);
                case CodeModelLanguageConstants.vsCMLanguageVB:
                    return new VBReport(rpxFileName, rpxItem, version, svc, uiService);
            }

            throw new ApplicationException("Language currently not supported.");
        }
        
        internal static Report GetReport(string rpxFileName, ProjectItem rpxItem, ProjectItem codeItem, string version, ServiceContainer svc, IUIService uiService)
        {
            // The codeItem argument replaces whatever the constructor found among the .rpx item's
            // children. codeFileName is overwritten only when codeItem is not null, so passing
            // null clears the item but keeps any path found earlier.
            Report report = GetReport(rpxFileName, rpxItem, version, svc, uiService);
            report.codeItem = codeItem;
            if (codeItem != null)
                report.codeFileName = codeItem.get_FileNames(0);
            return report;
        }

        /// <summary>
        /// Records the .rpx item and the services, detects a web project, and looks for a nested
        /// code-behind item.
        /// </summary>
        internal Report(string rpxFileName, ProjectItem rpxItem, string version, ServiceContainer svc, IUIService uiService)
        {
            this.rpxFileName = rpxFileName;
            this.rpxItem = rpxItem;
            //Check to see if this is a VS2005 project of type Web
            vs2005WebProject = DataDynamics.ActiveReports.Design.ProjectHelper.IsWebProject(rpxItem);
            vsProject = this.rpxItem.ContainingProject.Object as VSProject;
            this.uiService = uiService;
            this.version = version;
            this.svc = svc;
            // The loop breaks after the first nested item, so with several children only the first
            // becomes the code file. With no children, codeFileName stays null, and Modify later
            // generates a new file.
            if (this.rpxItem.ProjectItems != null)
            {
                foreach (ProjectItem item in this.rpxItem.ProjectItems)
                {
                    codeFileName = item.get_FileNames(0);
                    codeItem = item;
                    break;
                }
            }
        }

        /// <summary>
        /// Field initializer that only the public constructor relies on. The internal constructor
        /// overwrites it with its version argument.
        /// </summary>
        protected string version = "7.1";
        /// <summary>
        /// Builds a report from file paths alone and leaves every DTE field null. This fits
        /// ModifyNonVS, whereas Modify reads rpxItem and needs the internal constructor.
        /// </summary>
        public Report(string rpxFileName, string codeFileName)
        {
            this.rpxFileName = rpxFileName;
            this.codeFileName = codeFileName;
        }

        /// <summary>
        /// Drops the DTE and path references so the COM objects are no longer held by this
        /// instance. svc, uiService and error are left as they are.
        /// </summary>
        public void Dispose()
        {
            vsProject = null;
            project = null;
            rpxItem = null;
            rpxFileName = null;
            codeItem = null;
            codeFileName = null;
        }

        public string Error
        {
            get { return error; }
            set { error = value; }
        }

        /// <summary>
        /// Language-specific hooks used by Modify and ModifyNonVS. The generated text goes to
        /// ReplaceText, the resx stream and member-variable text come back through the out
        /// parameters, and getMemberVariables is true only when no existing field declaration was
        /// matched.
        /// </summary>
        protected abstract string GetInintializedComponentText(Encoding encoding, string rpxFileName, string codeFileName, bool hasDataSource, string dsTypeName, bool getMemberVariables, out MemoryStream resxMemoryStream, out string memberVariables);
        protected abstract string ReplaceText(string code, string replaceText);
        protected abstract string ReplaceClassName(string code, string className);
        /// <summary>
        /// Modify and ModifyNonVS call ReplaceClassName only when this returns a non-empty name.
        /// </summary>
        protected abstract string FindClassName(string code);
        protected abstract string GetText(string text);
        /// <summary>
        /// Returns the path of the newly created code file and passes its initial text out through
        /// code.
        /// </summary>
        protected abstract string GenDefaultCodeFile(Encoding encoding, string rpxFileName, string nameSpace, out string code);
        protected abstract string FindEventsInOldCode(string oldCode);

        /// <summary>
        /// Gets the containing project of the report.
        /// </summary>
        public Project ContainingProject
        {
            get
            {
                // Prefers the project cached by Modify or ModifyCodeBehindReport, then the .rpx
                // item's project. It returns null for a report built from paths only.
                if (this.project != null)
                    return this.project;

                if (this.rpxItem != null)
                    return this.rpxItem.ContainingProject;

                return null;
            }
        }

        /// <summary>
        /// Recursive depth-first search through namespaces and classes. It returns the Name of the
        /// first base that matches any PREVIOUS_AR entry, otherwise the first hit among nested
        /// types, otherwise null. Elements of any other kind yield null straight away.
        /// </summary>
        static string LocateReportClassName(EnvDTE.CodeElement codeElement)
        {
            string className = null;
            switch (codeElement.Kind)
            {
                case vsCMElement.vsCMElementClass:
                    CodeClass codeClass = codeElement as CodeClass;

                    foreach (EnvDTE.CodeElement baseElement in codeClass.Bases)
                    {
                        foreach (string avs in PREVIOUS_AR)
                        {
                            if (string.Compare(baseElement.Name, avs, true) == 0)
                                return baseElement.Name;
                        }
                    }

                    foreach (EnvDTE.CodeElement child in codeElement.Children)
                    {
                        className = LocateReportClassName(child);
                        if (!string.IsNullOrEmpty(className))
                            return className;
                    }

                    break;

                case vsCMElement.vsCMElementNamespace:
                    foreach (EnvDTE.CodeElement child in codeElement.Children)
                    {
                        className = LocateReportClassName(child);
                        if (!string.IsNullOrEmpty(className))
                            return className;
                    }

                    break;

            }
            return null;
        }


        /// <summary>
        /// Example: a class declared as Foo : ActiveReport3 yields "ActiveReport3", which is
        /// neither AR2 nor AR1, so the item needs conversion. A class that already derives from AR1
        /// or AR2 is skipped. Items without a file code model always return false.
        /// </summary>
        internal static bool ContainsReportToConvert(ProjectItem projectItem)
        {
            if (!HasCodeModel(projectItem))
                return false;

            foreach (EnvDTE.CodeElement codeElement in projectItem.FileCodeModel.CodeElements)
            {
                var baseClassName = LocateReportClassName(codeElement);
                if (!string.IsNullOrEmpty(baseClassName))
                {
                    if (string.Compare(baseClassName, AR2, StringComparison.InvariantCultureIgnoreCase) != 0 &&
                    string.Compare(baseClassName, AR1, StringComparison.InvariantCultureIgnoreCase) != 0)
                    {
                        return true;
                    }
                }
            }

            return false;
        }

        /// <summary>
        /// Calls func up to times times, sleeping 50 ms after each COMException. For example, with
        /// times = 3 and a busy IDE, three failures take about 150 ms and then return default(T).
        /// Exceptions of any other type propagate at once.
        /// </summary>
        private static T WithRetries<T>(int times, FuncT<T> func)
        {
            for (int i = 0; i < times; i++)
            {
                try
                {
                    return func();
                }
                catch (System.Runtime.InteropServices.COMException) 
                { 
                }

                System.Threading.Thread.Sleep(50);
            }

            return default(T);
        }

        /// <summary>
        /// Guards callers against a null item and against items, such as non-code files, that have
        /// no file code model.
        /// </summary>
        private static bool HasCodeModel(ProjectItem projectItem)
        {
            if (projectItem == null)
                return false;

            return projectItem.FileCodeModel != null;
        }

        ///<summary>This function modifies the base class name from AR1 to AR2. Only works for C# because VB.NET doesn't support Remove Base</summary>
        static void ModifyBaseClassNames(CodeClass codeClass)
        {
            // Each matching base is removed and DataDynamics.ActiveReports.ActiveReport is
            // inserted as the first base.
            foreach (var b in codeClass.Bases)
            {
                var baseClass = (CodeElement)b;

                foreach (string avs in PREVIOUS_AR)
                {
                    if (string.Compare(baseClass.Name, avs, true) == 0)
                    {
                        // Remove the AR1 ActiveReport base
                        try
                        {
                            // RemoveBase is tried first with the full name and retried with the
                            // short name if the first attempt throws.
                            codeClass.RemoveBase(baseClass.FullName);
                        }
                        catch
                        {
                            codeClass.RemoveBase(baseClass.Name);
                        }

                        // Add the AR2 ActiveReport base
                        codeClass.AddBase(AR2, 0);
                    }
                }
            }
        }

        /// <summary>
        /// Walks namespaces and classes recursively. It rewrites the parameter types and body text
        /// of functions and the base classes of classes, and ignores all other element kinds.
        /// </summary>
        static void ModifyCodeElement(CodeElement codeElement)
        {
            switch (codeElement.Kind)
            {
                case vsCMElement.vsCMElementNamespace:
                    foreach (CodeElement child in codeElement.Children) ModifyCodeElement(child);

                    break;

                case vsCMElement.vsCMElementFunction:
                    {
                        CodeFunction function = codeElement as CodeFunction;
                        foreach (CodeElement param in function.Parameters)
                        {
                            CodeParameter codeParameter = param as CodeParameter;
                            // A parameter typed FETCHDATA_3 is removed and re-added with the same
                            // name but type FETCHDATA_1. Position -1 appends it at the end of the
                            // parameter list.
                            if (string.Compare(codeParameter.Type.AsString, FETCHDATA_3, true) == 0)
                            {
                                function.RemoveParameter(param);
                                function.AddParameter(codeParameter.Name, FETCHDATA_1, -1);
                            }
                        }

                        // The function's whole text, from signature to closing brace, is read and
                        // written back only if it contains "ActiveReport3". The autoformat option
                        // reformats the replaced span.
                        EditPoint startPoint = function.StartPoint.CreateEditPoint();
                        EditPoint endPoint = function.EndPoint.CreateEditPoint();
                        string functionCode = startPoint.GetText(function.EndPoint);
                        if (functionCode.Contains(AR3_1))
                        {
                            functionCode = functionCode.Replace(AR3_1, REPLACE_AR_1);
                            startPoint.ReplaceText(endPoint, functionCode, (int)vsEPReplaceTextOptions.vsEPReplaceTextAutoformat);
                        }
                        break;
                    }

                case vsCMElement.vsCMElementClass:
                    {
                        CodeClass2 classElement = codeElement as CodeClass2;
                        // For a partial class, every part's bases are rewritten, because a base
                        // may be declared on any part. Nested members are then visited through
                        // Children.
                        if (classElement.ClassKind ==
                            vsCMClassKind.vsCMClassKindPartialClass)
                        {
                            foreach (CodeClass2 part in classElement.Parts)
                                ModifyBaseClassNames(part);
                        }
                        else
                        {
                            ModifyBaseClassNames(classElement);
                        }

                        foreach (CodeElement child in codeElement.Children)
                            ModifyCodeElement(child);
                    }
                    break;

                default:
                    break;
            }
        }

        private void ModifyCodeBehindReport()
        {
            // Code-behind conversion needs a file code model. Without one, nothing is changed.
            if (this.rpxItem.FileCodeModel == null)
                return;

            // Any open editor for the item is closed first, and the user is prompted to save
            // pending edits before the code model is changed.
            if (this.rpxItem.Document != null)
                this.rpxItem.Document.Close(vsSaveChanges.vsSaveChangesPrompt);

            this.project = this.rpxItem.ContainingProject;
            foreach (CodeElement codeElement in this.rpxItem.FileCodeModel.CodeElements)
                ModifyCodeElement(codeElement);
        }

        internal void Modify()
        {
            // Encoding.Default is the system's default encoding, used both for reading the code
            // file and for writing it back.
            Modify(Encoding.Default);
        }

        internal void Modify(Encoding encoding)
        {
            // Files whose names do not end in .RPX (any case) are converted in place through the
            // code model, and none of the file rewriting below runs.
            if (!this.rpxFileName.ToUpper().EndsWith(".RPX"))
            {
                ModifyCodeBehindReport();
                return;
            }
            string directory = Path.GetDirectoryName(this.rpxFileName);
            string projectLanguage = GetProjectLanguage(this.rpxItem.ContainingProject);

            this.project = this.rpxItem.ContainingProject;

            string codeFileName = this.codeFileName;
            string oldCode = string.Empty;

            //Determine whether the code file name is null
            //If this is the case, then the component for this rpx was 
            //not found in this project and we need to create a new
            //component file and add it to the project

            if (codeFileName == null)
            {
                // Figure out correct namespace
                string nameSpace = "Default";
                try
                {
                    // The project's DefaultNamespace property is used if available. A missing
                    // property or a failed lookup leaves "Default".
                    Property prop = this.rpxItem.ContainingProject.Properties.Item("DefaultNamespace");
                    if (prop != null)
                        nameSpace = prop.Value as string;
                }
                catch { }

                // Create new code file
                this.codeFileName = codeFileName = this.GenDefaultCodeFile(encoding, this.rpxFileName, nameSpace, out oldCode);
            }
            else // Read
            {
                // An existing code file is read whole, so all the regex matching below works on
                // one string.
                var sr = new StreamReader(this.codeFileName, encoding);
                oldCode = sr.ReadToEnd();
                sr.Close();
            }

            string codeText = string.Empty;
            MemoryStream resxMemoryStream = null;
            string memberVariable = string.Empty;
            string dsTypeName = string.Empty;
            bool hasDataSourceObject = false;
            Regex regex = null;

            // Detects a data-source field. For example, "public DataSet ds = null;" gives
            // dsTypeName "DataSet", and the VB form "Public ds As DataSet = Nothing" gives the
            // same.
            if (this is CSharpReport)
                regex = new Regex(@"(public)\s+(?<TypeName>\S+)\s*ds\s*=\s*null;");
            else if (this is VBReport)
                regex = new Regex(@"(Public)\s+ds\s*As\s*(?<TypeName>\S+)\s*=\s*Nothing");

            if (regex != null)
            {
                Match match = regex.Match(oldCode);
                if (match.Success)
                {
                    if ((match.Groups["TypeName"]).Success)
                    {
                        dsTypeName = (match.Groups["TypeName"]).Value;
                        hasDataSourceObject = true;
                    }
                }
            }
            bool retainOldMemberVariable = false;

            // A matching private field shows that the code file already declares its member
            // variables. In that case the generator is asked not to emit them (getMemberVariables
            // is false).
            if (this is CSharpReport)
                regex = new Regex(@"(private)\s+(?<TypeName>\S+)\s*(?<MemberVariable>\S+)\s*=\s*null;");
            else if (this is VBReport)
                regex = new Regex(@"(Private)\s+(WithEvents)\s+(?<MemberVariable>\S+)\s*As\s*(?<TypeName>\S+)\s*=\s*Nothing");
            if (regex != null)
            {
                Match m = regex.Match(oldCode);
                if (m.Success)
                {
                    retainOldMemberVariable = true;
                }
                else
                {
                    // Second attempt for declarations without an initializer, such as "private
                    // TextBox txt1;" in C# or "Private txt1 As TextBox" in VB.
                    if (this is CSharpReport)
                        regex = new Regex(@"(private)\s+(?<TypeName>\S+)\s*(?<MemberVariable>\S+);");
                    else if (this is VBReport)
                        regex = new Regex(@"(Private)\s+(?<MemberVariable>\S+)\s*As\s*(?<TypeName>\S+)");
                    if (regex != null)
                    {
                        m = regex.Match(oldCode);
                        if (m.Success)
                            retainOldMemberVariable = true;
                    }
                }
                string resourceFileName = string.Empty;
                // The last out parameter receives the generated member-variable text, despite the
                // local's name. ReplaceText then merges the generated initialization code into the
                // old code.
                codeText = this.GetInintializedComponentText(encoding, this.rpxFileName, codeFileName, hasDataSourceObject, dsTypeName, !retainOldMemberVariable, out resxMemoryStream, out resourceFileName);
                oldCode = this.ReplaceText(oldCode, codeText);
                if (!retainOldMemberVariable)
                {
                    // Insertion anchor: in C#, just after the first "class Name : Base {"; in VB,
                    // just after the designer-code #Region line. If there is no match, the member
                    // variables are not inserted.
                    if (this is CSharpReport)
                        regex = new Regex(@"(class)\s+(?<ClassName>\w+)\s*:\s*(?<BaseClass>\S+)\s*({)\s*");
                    else
                        regex = new Regex(@"(#Region ""ActiveReports Designer generated code"")\s*");

                    if (regex != null)
                    {
                        Match m2 = regex.Match(oldCode);
                        if (m2.Success)
                        {
                            // Example: with a match ending at index 120, the member-variable text
                            // plus a blank line and two tabs goes in at index 120.
                            oldCode = oldCode.Insert(m2.Index + m2.Length, resourceFileName + "\r\n\r\n\t\t");
                        }
                    }
                }
                // The class name found in the rewritten code is passed back to ReplaceClassName,
                // which applies the language-specific renaming.
                string className = this.FindClassName(oldCode);
                if (className != string.Empty)
                    oldCode = this.ReplaceClassName(oldCode, className);
            }

            // The old project items are deleted before the file is rewritten and re-added. This
            // happens in that order, so the project lists the file once.
            if (this.codeItem != null)
                this.codeItem.Delete();
            this.rpxItem.Delete();

            //Now write out the new codetext for the report to the codefilename file.
            FileStream fs = new FileStream(codeFileName, FileMode.Create, FileAccess.Write, FileShare.None);
            // The writer is flushed and the stream closed before AddFromFile, so the project picks
            // up the finished text.
            TextWriter sw = new StreamWriter(fs, encoding);
            sw.Write(oldCode);
            sw.Flush();
            fs.Close();

            //After writing out the new ocode behind file, we need to update the project file.
            ProjectItem item = this.project.ProjectItems.AddFromFile(codeFileName);

            //We also need to write out the resx file and add it to the project file.
            try
            {
                // Resource output is best-effort: any exception in this block is swallowed,
                // leaving the converted code file in place.
                if (resxMemoryStream != null)
                {
                    string resourceFileName = GetResourceFile(codeFileName, resxMemoryStream);
                    if (resourceFileName != string.Empty)
                    {
                        // Web projects keep resources in the App_GlobalResources folder, where
                        // GetResourceFile has already written the file. Other projects nest the
                        // .resx under the new code item.
                        if (vs2005WebProject)
                        {
                            ProjectItem appCodeFolder = DataDynamics.ActiveReports.Design.DTEHelper.GetProjectItem(this.project.ProjectItems, "App_GlobalResources");
                            if (appCodeFolder != null)
                                appCodeFolder.ProjectItems.AddFromFile(resourceFileName);
                        }
                        else
                        {
                            item.ProjectItems.AddFromFile(resourceFileName);
                        }
                    }
                    resxMemoryStream.Close();
                }
            }
            catch (Exception)
            {
            }
        }

        internal void ModifyNonVS()
        {
            ModifyNonVS(Encoding.Default);
        }

        internal void ModifyNonVS(Encoding encoding)
        {
            // Backup paths are initialized to null so they are defined whatever happens in the try
            // block.
            string codeFileBackup = null;
            string rpxFileBackup = null;
            string tempCodeFileName = this.codeFileName;
            try
            {
                string directory = Path.GetDirectoryName(this.rpxFileName);
                tempCodeFileName = this.codeFileName;
                string oldCode = string.Empty;
                // Without a code file there is nothing to convert, and the method returns
                // silently.
                if (tempCodeFileName == null)
                    return;

                StreamReader sr = new StreamReader(this.codeFileName, encoding);
                oldCode = sr.ReadToEnd();
                sr.Close();
                // Fixed backup names "tempCode" and "tempRpx" in the .rpx folder; an earlier copy
                // is overwritten. They are deleted only after the new code is written, so a
                // failure part way leaves them on disk.
                codeFileBackup = string.Format("{0}\\{1}", directory, "tempCode");
                rpxFileBackup = string.Format("{0}\\{1}", directory, "tempRpx");
                File.Copy(tempCodeFileName, codeFileBackup, true);
                File.Copy(this.rpxFileName, rpxFileBackup, true);

                string textCode = string.Empty;
                MemoryStream resxMemoryStream = null;
                string memberVariable = string.Empty;
                string dsTypeName = string.Empty;
                bool hasDataSourceObject = false;

                // Same data-source detection as Modify, using only the C# pattern.
                Match match = Regex.Match(oldCode, @"(public)\s+(?<TypeName>\S+)\s*ds\s*=\s*null;");
                if (match.Success)
                {
                    if ((match.Groups["TypeName"]).Success)
                    {
                        dsTypeName = (match.Groups["TypeName"]).Value;
                        hasDataSourceObject = true;
                    }
                }

                Regex regex = null;
                bool retainOldMemberVariable = false;

                // A single pattern per language decides whether existing member variables are
                // kept. Unlike Modify, there is no fallback pattern for declarations without an
                // initializer.
                if (this is CSharpReport)
                    regex = new Regex(@"(private)\s+(?<TypeName>\S+)\s*(?<MemberVariable>\S+)\s*=\s*null;");
                else if (this is VBReport)
                    regex = new Regex(@"(Private)\s+(?<MemberVariable>\S+)\s*As\s*(?<TypeName>\S+)\s*=\s*Nothing");
                if (regex != null)
                {
                    match = regex.Match(oldCode);
                    if (match.Success)
                    {
                        retainOldMemberVariable = true;
                    }
                }
                string resourceFileName = string.Empty;

                // Same generation and merge as in Modify, but nothing is added to or removed from
                // any project.
                textCode = this.GetInintializedComponentText(encoding, this.rpxFileName, this.codeFileName, hasDataSourceObject, dsTypeName, !retainOldMemberVariable, out resxMemoryStream, out resourceFileName); 
                oldCode = this.ReplaceText(oldCode, textCode);
                if (!retainOldMemberVariable)
                {
                    if (this is CSharpReport)
                        regex = new Regex(@"(class)\s+(?<ClassName>\w+)\s*:\s*(?<BaseClass>\S+)\s*({)\s*");
                    else
                        regex = new Regex(@"(#Region ""ActiveReports Designer generated code"")\s*");

                    if (regex != null)
                    {
                        match = regex.Match(oldCode);
                        if (match.Success)
                        {
                            oldCode = oldCode.Insert(match.Index + match.Length, resourceFileName + "\r\n\r\n\t\t");
                        }
                    }
                }
                string className = this.FindClassName(oldCode);
                if (className != string.Empty)
                    oldCode = this.ReplaceClassName(oldCode, className);

                //Now write out the new codetext for the report to the codefilename file.
                FileStream fs = new FileStream(tempCodeFileName, FileMode.Create, FileAccess.Write, FileShare.None);
                TextWriter sw = new StreamWriter(fs, encoding);
                sw.Write(oldCode);
                sw.Flush();
                fs.Close();
                // Reached only after a successful write, so the backups are removed only when the
                // new file is complete.
                File.Delete(codeFileBackup);
                File.Delete(rpxFileBackup);

                //We also need to write out the resx file to the disk.
                try
                {
                    if (resxMemoryStream != null)
                    {
                        // The .resx is written next to the code file, and any failure here is
                        // ignored.
                        GetResourceFile(codeFileName, resxMemoryStream);
                    }
                }
                catch (Exception)
                {
                }
            }
            catch (Exception ex)
            {
                // Conversion errors are shown through the UI service when one exists. Otherwise
                // they are stored in Error for the caller to read.
                if (uiService != null)
                    uiService.ShowMessage("Exception thrown while converting project: " + ex.Message, "ActiveReports Report Converter");
                else
                    Error = "Exception thrown while converting project: " + ex.Message;
            }
        }

        /// <summary>
        /// Writes the stream's bytes to a .resx file and returns its path. An empty string means a
        /// null or empty stream or a failed write.
        /// </summary>
        protected string GetResourceFile(string codeFileName, MemoryStream mms)
        {
            if (mms == null) return string.Empty;
            byte[] buffer = mms.ToArray();
            int count = buffer.Length;
            if (count == 0) return string.Empty;

            string directory = Path.GetDirectoryName(codeFileName);
            string newCodeFileName = Path.GetFileNameWithoutExtension(codeFileName);
            // Example: C:\r\Report1.cs gives C:\r\Report1.resx.
            newCodeFileName = directory + Path.DirectorySeparatorChar + newCodeFileName + ".resx";

            try
            {
                // For web projects, App_GlobalResources is found or created. The path becomes
                // project.FileName + "App_GlobalResources" + the "\Report1.resx" tail cut from the
                // last backslash.
                if (vs2005WebProject)
                {
                    ProjectItem appCodeFolder = DataDynamics.ActiveReports.Design.DTEHelper.GetProjectItem(this.project.ProjectItems, "App_GlobalResources");
                    if (appCodeFolder == null)
                        appCodeFolder = this.project.ProjectItems.AddFolder("App_GlobalResources", "");
                    // If the folder can be neither found nor created, the local path is returned
                    // and nothing is written.
                    if (appCodeFolder == null)
                        return newCodeFileName;
                    newCodeFileName = this.project.FileName + "App_GlobalResources" + newCodeFileName.Substring(newCodeFileName.LastIndexOf('\\'), newCodeFileName.Length - newCodeFileName.LastIndexOf('\\'));
                }

                FileStream fs;
                // An existing file is truncated and a new one created, so the output holds only
                // the stream's bytes.
                if (File.Exists(newCodeFileName))
                    fs = new FileStream(newCodeFileName, FileMode.Truncate, FileAccess.Write, FileShare.None);
                else
                    fs = new FileStream(newCodeFileName, FileMode.Create, FileAccess.Write, FileShare.None);
                fs.Write(buffer, 0, buffer.Length);
                fs.Flush();
                fs.Close();

            }
            catch (Exception)
            {
                // Any I/O or DTE failure turns into an empty path, which Modify treats as "no
                // resource to add".
                newCodeFileName = string.Empty;
            }
            return newCodeFileName;

        }

        /// <summary>
        /// Scans the code backwards from its last character, counting '}' characters, and returns
        /// the index of the third one. For example, code ending in "} } }" returns the index of the
        /// first of those three braces. It returns 0 if fewer than three are found, and index 0
        /// itself is never examined.
        /// </summary>
        protected static int FindEndOfInitializeComponent(string code, int startIndex)
        {
            int endIndex = 0;
            int endBracketsCount = 0;

            int codeLength = code.Length;
            for (int i = codeLength - 1; i > 0; i--)
            {
                if (code[i] == '}')
                    endBracketsCount++;

                if (endBracketsCount == 3)
                {
                    endIndex = i;
                    break;
                }
            }
            return endIndex;
        }

        /// <summary>
        /// Conditional("DEBUG") removes every call to this method from release builds, so the
        /// message box appears only in debug builds and only when a UI service is present.
        /// </summary>
        [Conditional("DEBUG")]
        private void ShowMessageBox(string text, string caption)
        {
            if (uiService != null)
            {
                uiService.ShowMessage(text, caption);
            }
        }

        #endregion

        /// <summary>
        /// The .rpx path identifies the report when it is shown as text, and is null after Dispose.
        /// </summary>
        public override string ToString()
        {
            return rpxFileName;
        }

        /// <summary>
        /// Parameterless delegate returning T, used as the operation type for WithRetries.
        /// </summary>
        private delegate T FuncT<T>();
    }
}
