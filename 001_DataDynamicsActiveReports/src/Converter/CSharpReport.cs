/*
 * Converts a report layout file into C# designer code and merges it into an existing code file.
 * GetInintializedComponentText loads the layout through a designer loader and host, and has
 * CodeDom build a class. It can append a typed cast of DataSource, renders the class with the C#
 * generator and keeps only the InitializeComponent body via GetText. ReplaceText then puts that
 * body in place of the InitializeReport body in existing code, carrying old event subscriptions
 * across and renaming InitializeReport to InitializeComponent. ReplaceClassName and FindClassName
 * keep the resource manager's typeof argument in step with the class, and
 * DesignerComponentCollection mirrors the host's sites.
 */
#region ActiveReport Custom
using System;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.ComponentModel.Design.Serialization;
using System.Text;
using System.IO;
using System.Text.RegularExpressions;
using System.Windows.Forms.Design;
using EnvDTE;
#endregion

namespace DataDynamics.ActiveReports.Converter
{
    /// <summary>
    /// Derived Report Class for Csharp Report
    /// </summary>
    internal class CSharpReport : Report
    {

        #region Constants

        /// <summary>
        /// Marker strings found with exact IndexOf searches, so any difference in spacing or
        /// modifiers makes a search return -1 and the step it guards is skipped.
        /// </summary>
        private const string INITIALIZECOMPONENT_CSHARP = "private void InitializeComponent()";
        private const string INITIALIZEREPORT_CSHARP1 = "private void InitializeReport()";
        private const string INITIALIZEREPORT_CSHARP2 = "public void InitializeReport()";
        private const string STARTREGION = "#region ActiveReports Designer generated code";
        protected const string ENDREGION = "#endregion";
        private const string THISDOT = "this.";
        private const string RESOURCE_CS = "new System.Resources.ResourceManager(typeof(";
        /// <summary>
        /// ReplaceClassName and FindClassName act only when this resource manager prefix is present
        /// in the code.
        /// </summary>
        private const string RESOURCE_CS_2005 = "new System.ComponentModel.ComponentResourceManager(typeof(";

        private const string COLON = ":";
        /// <summary>
        /// Method bodies are located by plain character searches for these braces, not by parsing.
        /// </summary>
        private const char startParan = '{';
        private const char endParan = '}';

        #endregion

        #region Constructors

        internal CSharpReport(string rpxFileName, ProjectItem rpxItem, string version, ServiceContainer svc, IUIService uiService)
            : base(rpxFileName, rpxItem, version, svc, uiService)
        {
        }

        public CSharpReport(string rpxFileName, string codeFile)
            : base(rpxFileName, codeFile)
        {
        }

        #endregion

        #region Methods

        /// <summary>
        /// Returns the generated InitializeComponent body, from its opening to its closing brace,
        /// or null when no generator is created. Throws ApplicationException when the loader
        /// reports errors or yields no type. When getMemberVariables is true, memberVariables
        /// receives the generated field declarations that sit between the class's opening brace and
        /// InitializeComponent.
        /// </summary>
        protected override string GetInintializedComponentText(Encoding encoding, string rpxFileName, string codeFileName, bool hasDataSource, string dsTypeName, bool getMemberVariables, out MemoryStream resxMemoryStream, out string memberVariables)
        {
            resxMemoryStream = null;
            memberVariables = string.Empty;
            // The document must be loaded into the host before loader.Errors or
            // GenerateInitializeComponent are read.
            ConverterDesignerLoader loader = new ConverterDesignerLoader(rpxFileName);
            DesignerHost host = new DesignerHost(svc);
            host.LoadDocument(loader);
            // Every loader error goes into one exception message, one per line, and the host is
            // disposed before the throw.
            if (loader.Errors.Count > 0)
            {
                StringBuilder errorMessage = new StringBuilder();
                foreach (string text in loader.Errors)
                {
                    errorMessage.AppendFormat("{0}\r\n", text);
                }
                host.Dispose();
                throw new ApplicationException(errorMessage.ToString());
            }
            // The generated class is named after the code file without its extension, so
            // "Sales.cs" gives a class "Sales".
            CodeTypeDeclaration type = loader.GenerateInitializeComponent(Path.GetFileNameWithoutExtension(codeFileName), true);
            if (type == null)
            {
                host.Dispose();
                throw new ApplicationException(Package.Resources.CouldNotGenerateInitializeComponent);
            }

            #region Explicitly Cast Report DataSource Object
            // Main reason is to remove ambiguity
            // between fields, properties in dataset and fields in report class
            if (hasDataSource)
            {
                foreach (CodeTypeMember member in type.Members)
                {
                    if (member is CodeMemberMethod)
                    {
                        CodeMemberMethod method = member as CodeMemberMethod;
                        // Only InitializeComponent gets the cast. It is appended as the last
                        // statement, so it runs after all generated initialization; with
                        // dsTypeName "MyDataSet" it assigns this.DataSource cast to MyDataSet into
                        // this.ds.
                        if (method.Name.CompareTo("InitializeComponent") == 0)
                        {
                            //Creating explicit cast this.ds = (DataSetType)DataSource;
                            CodeFieldReferenceExpression dsRefExp = new CodeFieldReferenceExpression(new CodeThisReferenceExpression(), "ds");
                            CodeFieldReferenceExpression dsRefExpnd = new CodeFieldReferenceExpression(new CodeThisReferenceExpression(), "DataSource");

                            CodeCastExpression castExp = new CodeCastExpression(dsTypeName, dsRefExpnd);
                            CodeAssignStatement assExp = new CodeAssignStatement(dsRefExp, castExp);

                            method.Statements.Add(assExp);
                        }
                    }
                }
            }
            #endregion Explicitly Cast Report DataSource Object

            // Four-space indentation and no blank lines between members shape the text that the
            // regexes and brace searches below scan.
            CodeGeneratorOptions options = new CodeGeneratorOptions();
            options.BracingStyle = "C";
            options.ElseOnClosing = false;
            options.IndentString = "    ";
            options.BlankLinesBetweenMembers = false;

            CodeCompileUnit unit = new CodeCompileUnit();
            // The type is wrapped in a namespace only so the generator can emit a whole
            // compilation unit; the namespace does not reach the returned body.
            System.CodeDom.CodeNamespace ns = new System.CodeDom.CodeNamespace("ARTemp");
            unit.Namespaces.Add(ns);
            ns.Types.Add(type);

            ICodeGenerator generator = new Microsoft.CSharp.CSharpCodeProvider().CreateGenerator();
            if (generator == null)
            {
                host.Dispose();
                return null;
            }

            // The code is written to memory with the caller's encoding, rewound and read back with
            // the same encoding, so the text survives the round trip unchanged.
            MemoryStream ms = new MemoryStream();
            StreamWriter sw = new StreamWriter(ms, encoding);
            generator.GenerateCodeFromCompileUnit(unit, sw, options);
            sw.Flush();
            ms.Position = 0;
            StreamReader sr = new StreamReader(ms, encoding);
            string str = sr.ReadToEnd();
            sr.Close();

            if (str == null)
            {
                throw new ApplicationException("Text returned null for intialize component 1");
            }

            DesignerSerializationManager manager = loader.GetService(typeof(IDesignerSerializationManager)) as DesignerSerializationManager;
            if (manager != null)
                manager.Terminate(null);

            resxMemoryStream = loader.GenerateResources();

            #region if Member Variables are to be retrieved
            if (getMemberVariables)
            {
                string newCode = str;
                // Matches the class header through the whitespace after its opening brace, so the
                // slice starts at the first field. In the second pattern "()" is an empty group,
                // not literal parentheses. That match starts at the whitespace before the
                // modifier, so the slice ends before InitializeComponent's own indentation.
                Regex reg = new Regex(@"(class)\s+(?<ClassName>\w+)\s*:\s*(?<BaseClass>\S+)\s*({)\s*");
                if (reg != null)
                {
                    Match mtc = reg.Match(newCode);
                    if (mtc.Success == true)
                    {
                        reg = new Regex(@"\s+(private|public)\s+(void InitializeComponent())");
                        if (reg != null)
                        {
                            Match mtc2 = reg.Match(newCode);
                            if (mtc2.Success == true)
                            {
                                int classDefIndex = mtc.Index + mtc.Length;
                                int afterMemberVariableIndex = mtc2.Index;
                                memberVariables = newCode.Substring(classDefIndex, (afterMemberVariableIndex - classDefIndex));
                            }
                        }
                    }
                }
            }
            #endregion

            // From here str holds only the InitializeComponent body; it is empty when the
            // declaration or its braces are not found.
            str = GetText(str);

            // Cleanup failures are swallowed so that they cannot replace the already computed
            // result with an exception.
            try
            {
                if (loader != null)
                    loader.Dispose();
                if (host != null)
                {
                    //Destroy the root component so things like container controls
                    //can get cleaned up before the host is disposed.
                    if (host.RootComponent != null)
                        host.DestroyComponent(host.RootComponent);

                    host.Dispose();
                }
                if (ms != null)
                    ms.Close();

                if (resxMemoryStream != null)
                    resxMemoryStream.Close();
            }
            catch{}
            return str;
        }

        /// <summary>
        /// Qualifies the short base class name, removes the XmlLayout assignment and replaces the
        /// InitializeReport body with replaceText. It also re-inserts the old event subscriptions
        /// and renames every InitializeReport to InitializeComponent.
        /// </summary>
        protected override string ReplaceText(string code, string replaceText)
        {
            StringBuilder newCode = null;
            string oldCode = string.Empty;
            string fetchEventText;
            int baseClassSearchStart = -1;
            int length = 0;
            int start = 0, end = 0;
            #region Replace the base class
            Regex reg = null;
            // Singleline lets ".*" span lines from the namespace to the class declaration,
            // IgnoreCase accepts any casing, and ExplicitCapture keeps only the named groups.
            reg = new Regex(@"(namespace)\s+(?<NamespaceName>\S+).*{.*(public|private)\s+(class)\s+(?<ClassName>\S+)\s*(:)\s*(?<BaseClass>ActiveReport|DataDynamics.ActiveReports.ActiveReport)", RegexOptions.IgnoreCase | RegexOptions.ExplicitCapture | RegexOptions.Singleline | RegexOptions.IgnorePatternWhitespace);
            Match mtc = reg.Match(code);
            if (mtc.Success == true)
            {
                if (mtc.Groups["BaseClass"].Success == true)
                {
                    // Backing up three characters lets the case-sensitive IndexOf below find the
                    // base name again in the original string.
                    baseClassSearchStart = mtc.Groups["BaseClass"].Index - 3;
                }
            }
            newCode = new StringBuilder(code);
            if (baseClassSearchStart != -1)
            {
                // The short name is searched only when the captured base name has its length. A
                // following '3' leaves it alone: ": ActiveReport" becomes ":
                // DataDynamics.ActiveReports.ActiveReport", while ": ActiveReport3", whose prefix
                // also matches the regex, stays as is.
                int ARPos = mtc.Groups["BaseClass"].Length == "ActiveReport".Length ? code.IndexOf("ActiveReport", baseClassSearchStart) : -1;
                if (ARPos != -1)
                {
                    int i = ARPos + "ActiveReport".Length;
                    if (i >= code.Length || code[i] != '3')
                    {
                        {
                            // Positions come from code but the edit goes to newCode; this holds
                            // because only one edit is made.
                            newCode.Remove(ARPos, "ActiveReport".Length);
                            newCode.Insert(ARPos, "DataDynamics.ActiveReports.ActiveReport");
                        }
                    }
                }
                else
                {
                    ARPos = code.IndexOf("DataDynamics.ActiveReports.ActiveReport", baseClassSearchStart);
                    if (ARPos != -1)
                    {
                        int i = ARPos + "DataDynamics.ActiveReports.ActiveReport".Length;
                        if (i >= code.Length || code[i] != '3')
                        {
                            {
                                newCode.Remove(ARPos, "DataDynamics.ActiveReports.ActiveReport".Length);
                                newCode.Insert(ARPos, "DataDynamics.ActiveReports.ActiveReport");
                            }
                        }
                    }
                }
            }

            code = newCode.ToString();
            #endregion

            #region This Horrible line of code removes the this.XMLLayout String
            // Cuts from the start of the assignment through the first >"; after it; the +3 keeps
            // those three closing characters out of the result.
            int xmlLayout = code.IndexOf("this.XmlLayout = \"");
            if (xmlLayout != -1)
            {
                int xmlLayoutEnds = code.IndexOf(">\";", xmlLayout);
                if (xmlLayoutEnds != -1)
                {
                    xmlLayoutEnds += 3;
                    code = code.Substring(0, xmlLayout) + code.Substring(xmlLayoutEnds, code.Length - xmlLayoutEnds);
                }
            }
            #endregion

            // The private declaration is preferred over the public one. The old body runs from the
            // first '{' after it to the first '}' after that brace.
            start = code.IndexOf(INITIALIZEREPORT_CSHARP1);
            if (start == -1)
            {
                start = code.IndexOf(INITIALIZEREPORT_CSHARP2);
            }
            if (start != -1)
            {
                start = code.IndexOf(startParan, start);
            }
            if (start != -1)
            {
                end = code.IndexOf(endParan, start);
            }
            // length is used only when both braces were found in order; otherwise oldCode stays
            // empty and nothing is replaced.
            length = end - start + 1;
            if (start != -1
                && end != -1
                && end > start)
            {
                oldCode = code.Substring(start, length);
            }


            #region Fix for the Events problem
            //Issue arises with events like this
            //this.Detail.Format += new EventHandler(this.Detail_Format);
            //Since old code is compiled along with the new code, so References of functions
            //Detail_Format is found twice. Niether it will result into a error, not support the event 2006.1
            //So just copy old event initialization code to new code

            fetchEventText = FindEventsInOldCode(oldCode);
            if (fetchEventText != string.Empty)
            {
                // The old event text is inserted two characters before the end of replaceText,
                // which places it before the body's final characters around the closing brace.
                replaceText = replaceText.Insert((replaceText.Length - 2), fetchEventText);
            }
            #endregion

            if (oldCode != null
                && oldCode != string.Empty)
            {
                // Every identical occurrence of the old body is replaced, not only the first.
                code = code.Replace(oldCode, replaceText);
            }
            // The rename applies anywhere in the file, so declarations and calls alike end up
            // using InitializeComponent.
            code = code.Replace("InitializeReport", "InitializeComponent");




            //Fix for reporting.650 when this line of code is used from an RPX it does not build on VS2003

            int fetchEvent = code.IndexOf("DataDynamics.ActiveReports.ActiveReport.FetchEventArgs");
            if (fetchEvent != -1)
            {
                code = code.Replace("DataDynamics.ActiveReports.ActiveReport.FetchEventArgs", "DataDynamics.ActiveReports.ActiveReport.FetchEventArgs");
            }
            fetchEvent = code.IndexOf("DataDynamics.ActiveReports.ActiveReport.FetchEventHandler");
            if (fetchEvent != -1)
            {
                code = code.Replace("DataDynamics.ActiveReports.ActiveReport.FetchEventHandler", "DataDynamics.ActiveReports.ActiveReport.FetchEventHandler");
            }


            return code;
        }

        /// <summary>
        /// Replaces the first resource manager expression, from its prefix to the next ';', with
        /// one built on className. Example: "...ComponentResourceManager(typeof(Old));" with
        /// className "Sales" becomes "...ComponentResourceManager(typeof(Sales));". Code without
        /// the prefix or a later ';' is returned unchanged.
        /// </summary>
        protected override string ReplaceClassName(string code, string className)
        {
            int start;
            start = code.IndexOf(RESOURCE_CS_2005);
            if (start == -1)
            {
                return code;
            }
            else
            {
                int end = code.IndexOf(";", start);
                if (end == -1)
                {
                    return code;
                }
                else
                {
                    if (start == -1 && end == -1)
                    {
                        return code;
                    }
                }
                string newString = RESOURCE_CS_2005 + className + "));";
                string oldString = code.Substring(start, (end - start + 1));
                if (oldString != string.Empty && oldString != null)
                {
                    code = code.Replace(oldString, newString);
                }
            }
            return code;
        }

        /// <summary>
        /// Returns an empty string when no resource manager prefix is present. Otherwise it returns
        /// the name from the first "class X : Y" header; Y must be a plain word, so a header with a
        /// dotted base name matches only its first part, and only X is used.
        /// </summary>
        protected override String FindClassName(string code)
        {
            String className = String.Empty;
            if (code.IndexOf(RESOURCE_CS_2005) == -1)
            {
                return className;
            }
            Match mtc = Regex.Match(code, @"(class)\s+(?<ClassName>\w+)\s*:\s*(?<BaseClass>\w+)");
            if (mtc.Success == true)
            {
                if (mtc.Groups["ClassName"].Success == true)
                {
                    className = mtc.Groups["ClassName"].Value;
                }
            }
            return className;
        }

        /// <summary>
        /// Returns text from the first '{' after the private InitializeComponent declaration
        /// through the end position that Report.FindEndOfInitializeComponent reports, inclusive. It
        /// returns an empty string when either position is missing or out of order.
        /// </summary>
        protected override string GetText(string text)
        {
            int Start = text.IndexOf(INITIALIZECOMPONENT_CSHARP);
            if (Start != -1)
            {
                Start = text.IndexOf(startParan, Start);
            }
            int End = -1;
            if (Start != -1)
            {
                End = Report.FindEndOfInitializeComponent(text, Start);
            }
            string returnValue = string.Empty;
            if (Start != -1
                && End != -1
                && End > Start)
            {
                returnValue = text.Substring(Start, End - Start + 1);
            }
            return returnValue;
        }

        /// <summary>
        /// Writes a new code file from the template beside the layout file and returns its path;
        /// code receives the filled-in template. Spaces in the file name become underscores: "My
        /// Report.rpx" yields class My_Report in "My_Report.cs" in the same directory.
        /// FileMode.Create overwrites an existing file, and BinaryWriter writes the encoded
        /// characters with no length prefix.
        /// </summary>
        protected override string GenDefaultCodeFile(Encoding encoding, string rpxFileName, string nameSpace, out string code)
        {
            code = string.Empty;
            string className = Path.GetFileNameWithoutExtension(rpxFileName);
            className = className.Replace(' ', '_');
            string rpxDirectory = Path.GetDirectoryName(rpxFileName);
            string codeFile = string.Format(@"{0}\{1}.cs", rpxDirectory, className);
            code = Package.Resources.ActiveReport_cs;
            code = code.Replace("[!output SAFE_NAMESPACE_NAME]", nameSpace);
            code = code.Replace("[!output SAFE_CLASS_NAME]", className);
            FileStream fs = new FileStream(codeFile, FileMode.Create, FileAccess.Write, FileShare.None);
            BinaryWriter bw = new BinaryWriter(fs, encoding);
            bw.Write(code.ToCharArray());
            bw.Close();
            fs.Close();
            return codeFile;
        }

        /// <summary>
        /// Finds the first "+=" and scans backwards to the nearest ';' or '{', then returns
        /// everything after that up to, but not including, the first '}' after the "+=". Example:
        /// "{ this.A = 1; this.Detail.Format += h; }" yields " this.Detail.Format += h; ", which
        /// also includes any later statements before that brace. Returns an empty string when there
        /// is no "+=" or no closing brace.
        /// </summary>
        protected override String FindEventsInOldCode(string oldCode)
        {
            String returnEvents = String.Empty;
            int Index = oldCode.IndexOf(@"+=");
            if (Index == -1)
            {
                return returnEvents;
            }
            int startDotCom = Index;
            int newStart = -1;
            do
            {
                if (oldCode[--startDotCom] == ';')
                {
                    newStart = startDotCom;
                    break;
                }
                else
                {
                    if (oldCode[startDotCom] == '{')
                    {
                        newStart = startDotCom;
                    }
                }
            } while (newStart == -1);

            int End = oldCode.IndexOf('}', Index);
            if (End == -1)
            {
                return returnEvents;
            }
            returnEvents = oldCode.Substring(newStart + 1, End - newStart - 1);
            return returnEvents;
        }
        #endregion Methods
    }

    #region DesignerCollection
    /// <summary>
    /// Starts as a snapshot of the host's site components. Add, Remove and Clear keep that list in
    /// step, while the name indexer reads host.Sites directly rather than the list.
    /// </summary>
    internal class DesignerComponentCollection : ComponentCollection
    {
        private DesignerHost host;

        internal DesignerComponentCollection(DesignerHost host)
            : base(new IComponent[0])
        {
            this.host = host;
            if (host.Sites != null)
            {
                foreach (ISite site in host.Sites.Values)
                {
                    InnerList.Add(site.Component);
                }
            }
        }

        public override IComponent this[string name]
        {
            get
            {
                // A null name gives null, and an empty name gives the root component. Any other
                // name is looked up in host.Sites, giving null when the sites are empty or the
                // name is absent.
                if (name == null)
                {
                    return null;
                }
                else if (name.Length == 0)
                {
                    return host.RootComponent;
                }
                else
                {
                    if (host.Sites.Count == 0) return null;
                    ISite site = host.Sites[name];
                    if (site != null)
                    {
                        return site.Component;
                    }
                    return null;
                }
            }
        }

        /// <summary>
        /// Each operation takes a site but stores or removes its component, so the list always
        /// holds components, never sites.
        /// </summary>
        internal void Add(ISite site)
        {
            InnerList.Add(site.Component);
        }

        internal void Clear()
        {
            InnerList.Clear();
        }

        internal void Remove(ISite site)
        {
            InnerList.Remove(site.Component);
        }
    }
    #endregion End Declerations for Designer Collection
}
