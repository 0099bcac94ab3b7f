/*
 * Turns a report layout file into Visual Basic initialization code and rewrites an existing VB
 * code file to use it. GetInintializedComponentText loads the layout into a designer host,
 * generates an InitializeComponent method through CodeDOM, and captures the resources and,
 * optionally, the field declarations. It returns only the Sub block that GetText extracts.
 * ReplaceText then edits the old code: it qualifies the base class, drops an inline XmlLayout
 * assignment, swaps the old InitializeReport body for the supplied text and renames
 * InitializeReport to InitializeComponent. ReplaceClassName and FindClassName keep the type named
 * in the resource manager line in step with the class, and GenDefaultCodeFile writes a fresh code
 * file from a template.
 */
using System;
using System.ComponentModel.Design.Serialization;
using System.ComponentModel.Design;
using System.CodeDom;
using System.CodeDom.Compiler;
using System.Text;
using System.Text.RegularExpressions;
using System.IO;
using Microsoft.VisualBasic;
using DataDynamics.ActiveReports.Package;
using EnvDTE;

namespace DataDynamics.ActiveReports.Converter
{
	internal class VBReport:Report
	{
		const string INHERITS= "Inherits";
		const string INITIALIZECOMPONENT_VB="Private Sub InitializeComponent()";
		/// <summary>
		/// These are the two signatures ReplaceText looks for, the private one first; either block
		/// ends at the first ENDCOMPONENT_VB after it.
		/// </summary>
		const string INITIALIZEREPORT_VB1 = "Private Sub InitializeReport()";
		const string INITIALIZEREPORT_VB2 = "Public Sub InitializeReport()";
		const string ENDCOMPONENT_VB = "End Sub";
		const string ENDREGION_VB="#End Region";
		const string STARTREGION_VB="#Region \"ActiveReports Designer generated code\"";

		const string	MEDOT			="Me.";
		const string RESOURCE_VB="New System.Resources.ResourceManager(GetType(";
		/// <summary>
		/// Marks the resource manager line whose GetType argument ReplaceClassName rewrites, and
		/// which FindClassName requires before it returns a name.
		/// </summary>
		private const string RESOURCE_VB_2005 = "New System.ComponentModel.ComponentResourceManager(GetType(";
		internal VBReport(string rpxFileName, ProjectItem rpxItem, string version, ServiceContainer svc, System.Windows.Forms.Design.IUIService uiService)
			:base(rpxFileName, rpxItem, version, svc, uiService)
		{
		}

		public VBReport(string rpxFileName, string codeFile):base(rpxFileName, codeFile)
		{
		}

		/// <summary>
		/// Builds the VB text for the layout in rpxFileName. The class name given to the generator
		/// is the code file name without its extension, so Report1.vb yields class Report1. Throws
		/// ApplicationException listing every loader error, one per line, or when no type is
		/// generated; returns null only when the VB provider gives no generator.
		/// </summary>
		protected override string GetInintializedComponentText(Encoding encoding, string rpxFileName, string codeFileName, bool hasDataSource, string dsTypeName, bool getMemberVariables, out MemoryStream resxMemoryStream, out string memberVariables)
		{
			resxMemoryStream=null;
			memberVariables=string.Empty;
			ConverterDesignerLoader designerLoader = new ConverterDesignerLoader(rpxFileName);

			DesignerHost host=new DesignerHost(svc);
			host.LoadDocument(designerLoader);

			if(designerLoader.Errors.Count>0)
			{
				StringBuilder sb=new StringBuilder();

				foreach(string s in designerLoader.Errors)
				{
					sb.AppendFormat("{0}\r\n", s);
				}
				designerLoader.Dispose();
				host.Dispose();
				throw new System.ApplicationException(sb.ToString());
			}

			CodeTypeDeclaration type= designerLoader.GenerateInitializeComponent(Path.GetFileNameWithoutExtension(codeFileName), false);            

			if(type==null)
			{
				designerLoader.Dispose();
				host.Dispose();
				throw new System.ApplicationException(Resources.CouldNotGenerateInitializeComponent);
			}

			// With a data source, appends Me.ds = CType(Me.DataSource, dsTypeName) as the last
			// statement of InitializeComponent, so the typed field is set after the rest of the
			// initialization.
			if(hasDataSource)
			{
				foreach(CodeTypeMember ctm in type.Members)
				{
					if(ctm is CodeMemberMethod)
					{
						CodeMemberMethod method=ctm as CodeMemberMethod;

						if(method.Name.CompareTo("InitializeComponent")==0)
						{
							CodeFieldReferenceExpression left=new CodeFieldReferenceExpression(new CodeThisReferenceExpression(),"ds");
							CodeFieldReferenceExpression dataSource=new CodeFieldReferenceExpression(new CodeThisReferenceExpression(), "DataSource");
							CodeCastExpression right=new CodeCastExpression(dsTypeName, dataSource);
							CodeAssignStatement codeAssignStatement= new CodeAssignStatement(left, right);
							method.Statements.Add(codeAssignStatement);
						}
					}
				}
			}

			CodeGeneratorOptions options=new CodeGeneratorOptions();
			options.BracingStyle="C";
			options.ElseOnClosing=false;
			options.IndentString="    ";
			options.BlankLinesBetweenMembers=false;

			// A compile unit is needed to drive the generator; the namespace name does not
			// survive, because GetText later keeps only the Sub block.
			CodeCompileUnit cu= new CodeCompileUnit();
			System.CodeDom.CodeNamespace ns=new System.CodeDom.CodeNamespace("ARTemp");
			cu.Namespaces.Add(ns);
			ns.Types.Add(type);
    
			ICodeGenerator generator;
			Microsoft.VisualBasic.VBCodeProvider codeProvider=new VBCodeProvider();
			generator=codeProvider.CreateGenerator();
			if(generator==null)
			{
				return null;
			}

			MemoryStream memoryStream=new MemoryStream();
			StreamWriter sw=new StreamWriter(memoryStream, encoding);

			generator.GenerateCodeFromCompileUnit(cu, sw, options);
			sw.Flush();

			// Rewinds the stream that sw wrote to, so the reader starts at the first generated
			// byte; sw is closed only after reading, since closing it also closes memoryStream.
			memoryStream.Position=0;
			StreamReader sr = new System.IO.StreamReader(memoryStream, encoding);

			string text=sr.ReadToEnd();
			sr.Close();
			sw.Close();

			if(text==null)
			{
				throw new ApplicationException("Text returned null for intialize component 1");
			}

			DesignerSerializationManager serManager=designerLoader.GetService(typeof(IDesignerSerializationManager)) as DesignerSerializationManager;

			if(serManager!=null)
			{
				serManager.Terminate(null);
			}

			resxMemoryStream=designerLoader.GenerateResources();

			// Takes everything between the end of the Class/Inherits header, including its
			// trailing whitespace, and the whitespace before the InitializeComponent Sub. Example:
			// for Public Class Report1, then Inherits ActiveReport, then two Private WithEvents
			// lines, then Private Sub InitializeComponent(), memberVariables holds just the two
			// field lines.
			if(getMemberVariables)
			{
				Match m_class=Regex.Match(text, @"(Class)\s+(?<ClassName>\w+)\s*(Inherits)\s*(?<TypeName>\S+)\s+");
				if(m_class.Success)
				{
					Match m_iStart=Regex.Match(text, @"\s+(Private|Public)\s+(Sub InitializeComponent())");
					if(m_iStart.Success)
					{
						int iStart=m_class.Index+m_class.Length;
						int iEnd=m_iStart.Index;
						memberVariables=text.Substring(iStart, iEnd-iStart);
					}
				}
			}

			// From here on, text holds only the InitializeComponent block, without its End Sub.
			text=GetText(text);

			// Failures during cleanup are swallowed, so the text already generated is still
			// returned.
			try
			{
				if(designerLoader!=null)
				{
					designerLoader.Dispose();
				}

				if(host!=null)
				{
					if(host.RootComponent!=null)
					{
						host.DestroyComponent(host.RootComponent);        
					}
					host.Dispose();
				}

				if(memoryStream!=null)
				{
					memoryStream.Close();
				}

				if(resxMemoryStream!=null)
				{
					resxMemoryStream.Close();
				}

			}
			catch
			{
				//do nothing
			}
			return text;            
		}
        /// <summary>
        /// Rewrites old VB code in several passes; each pass works on the output of the previous
        /// one.
        /// </summary>
        protected override string ReplaceText(string code, string replaceText)
		{            
            //Removes duplicate ActiveReports3 namespace. 
            Regex re = null;
            const string StrNamespace = "DataDynamics.ActiveReports.ActiveReport";             
            // With Singleline, .* may span lines, so the Inherits clause can sit on the line after
            // the class header.
            re = new Regex(@"(Public)\s+(Class)\s+(?<ClassName>\S+).*(Inherits)\s+(?<BaseClass>ActiveReport|DataDynamics.ActiveReports.ActiveReport)", RegexOptions.IgnoreCase | RegexOptions.ExplicitCapture | RegexOptions.Singleline | RegexOptions.IgnorePatternWhitespace);

            Match m = re.Match(code);

            int iStart = -1; 
            if(m.Success && m.Groups["BaseClass"].Success)
            {
                // The later search for the base class name starts three characters before the
                // position where the regex found it.
                iStart = m.Groups["BaseClass"].Index - 3;
            }
            StringBuilder codeBuilder = new StringBuilder(code);
            // An ActiveReport name not directly followed by 3 is replaced by the full DataDynamics
            // name. Example: Inherits ActiveReport becomes Inherits
            // DataDynamics.ActiveReports.ActiveReport, while ActiveReport3 is left untouched.
            if(iStart != -1)
            {                
                string className = "ActiveReport";
                int index = m.Groups["BaseClass"].Length == className.Length ? code.IndexOf(className, iStart) : -1;

                if (index == -1)
                {

                    className = StrNamespace;
                    index = code.IndexOf(className, iStart);
                    if(index != -1)
                    {
                        int toIndex = index + StrNamespace.Length;                        
                        if((toIndex >= code.Length ) ||(code[toIndex] != '3'))
                        {
                            codeBuilder.Remove(index, StrNamespace.Length);
                            codeBuilder.Insert(index, StrNamespace); 
                        }
                    }
                }
                else
                {
                    int toIndex = index + "ActiveReport".Length;                        
                    if((toIndex >= code.Length) || (code[toIndex] != '3'))
                    {
                        codeBuilder.Remove(index, "ActiveReport".Length);
                        codeBuilder.Insert(index, StrNamespace);
                    }
                }
            }
            code = codeBuilder.ToString();

			//Fix for errors encountered when converting ARX  to RPX.
			int iAssign = code.IndexOf("Me.XmlLayout = \"");

			// Cuts from Me.XmlLayout = " through the first >" after it, removing that layout
			// string assignment; if no closing >" is found, the code stays as it is.
			if(iAssign!=-1)
			{
				int iEnd = code.IndexOf(">\"", iAssign);
				if(iEnd!=-1)
				{
					iEnd+=2;//length of >"
					code = code.Substring(0, iAssign) + code.Substring(iEnd, code.Length - iEnd);
				}
			}

            //replace sub
            int iIntializeReport = code.IndexOf(INITIALIZEREPORT_VB1);
            // The public signature is tried only when the private one is absent.
            if (iIntializeReport == -1)
            {
                iIntializeReport = code.IndexOf(INITIALIZEREPORT_VB2);
            }
            int iIntializeReportEnd = 0;
            if (iIntializeReport != -1)
            {
                iIntializeReportEnd = code.IndexOf(ENDCOMPONENT_VB, iIntializeReport);
            }

            int totalLen = iIntializeReportEnd - iIntializeReport;
            string intializeReport = string.Empty;

            // The block runs from the Sub line up to, but not including, End Sub, the same shape
            // GetText produces; with a missing Sub or End Sub, intializeReport stays empty and the
            // swap is skipped.
            if (iIntializeReport != -1 && iIntializeReportEnd != -1 && iIntializeReportEnd > iIntializeReport)
            {
                intializeReport = code.Substring(iIntializeReport, totalLen);
            }

			if(intializeReport!=null && intializeReport!=string.Empty)
			{
				// Trimming the trailing line break, and the tab if present, leaves the original
				// break and indentation in front of End Sub after the replacement.
				if(intializeReport.EndsWith("\r\n\t") || intializeReport.EndsWith("\r\n"))
				{
					if(intializeReport.EndsWith("\r\n\t"))
					{
						intializeReport=intializeReport.Substring(0, intializeReport.Length-3);
					}
					else
					{
						intializeReport=intializeReport.Substring(0, intializeReport.Length-2);
					}
				}
				
				// String.Replace swaps every occurrence of the block, not only the first.
				code=code.Replace(intializeReport, replaceText);
			}

            // This runs after the swap, so any remaining reference, such as a call to
            // InitializeReport elsewhere in the class, now names InitializeComponent.
            code=code.Replace(@"InitializeReport", @"InitializeComponent");

            //Replace DataDynamics.ActiveReports.ActiveReport.FetchEventArgs
            int eventArgsIndex = code.IndexOf(@"DataDynamics.ActiveReports.ActiveReport.FetchEventArgs");
            if (eventArgsIndex != -1)
            {
                code = code.Replace(@"DataDynamics.ActiveReports.ActiveReport.FetchEventArgs", @"DataDynamics.ActiveReports.ActiveReport.FetchEventArgs");
            }
            //Replace DataDynamics.ActiveReports.ActiveReport.FetchEventHandler
            eventArgsIndex = code.IndexOf(@"DataDynamics.ActiveReports.ActiveReport.FetchEventHandler");
            if (eventArgsIndex != -1)
            {
                code = code.Replace(@"DataDynamics.ActiveReports.ActiveReport.FetchEventHandler", @"DataDynamics.ActiveReports.ActiveReport.FetchEventHandler");
            }
			return code;
		}

		/// <summary>
		/// Points the ComponentResourceManager GetType argument at className. The span ends at the
		/// first ')' after the marker, so New
		/// System.ComponentModel.ComponentResourceManager(GetType(Report1)) is matched up to
		/// Report1) and becomes ...GetType(Arx1), keeping the outer parenthesis. Code without the
		/// marker or without a ')' is returned unchanged.
		/// </summary>
		protected override string ReplaceClassName(string code, string className)
		{
			//For VS2005, if it exists change the class in resource manager.
			//Dim resources As New System.Resources.ComponentResourceManager(GetType(_Default))
			int initialIndex=0;

			initialIndex=code.IndexOf(RESOURCE_VB_2005);

			if(initialIndex==-1)
			{
				return code;
			}

			int finalIndex;
			finalIndex = code.IndexOf(')', initialIndex);

			if(finalIndex==-1)
			{
				return code;
			}

			finalIndex = code.IndexOf(')', finalIndex);

			if(finalIndex==-1)
			{
				return code;
			}

			if(initialIndex==-1 && finalIndex==-1)
			{
				return code;
			}

			string replaceString=RESOURCE_VB_2005+className+")";

			string replaceThis=code.Substring(initialIndex, finalIndex -initialIndex+1);

			if(replaceThis != string.Empty && replaceThis != null)
			{
				code=code.Replace(replaceThis, replaceString);
			}
			return code;
		}

		/// <summary>
		/// Returns a class name only when the code holds the same resource manager marker that
		/// ReplaceClassName needs; otherwise, or when no Class...Inherits header matches, it
		/// returns empty.
		/// </summary>
		protected override string FindClassName(string code)
		{
			//If not present return
			if(code.IndexOf(RESOURCE_VB_2005) == -1)
			{
				return string.Empty;
			}

			//Public Class Arx1_trigger
			Match m_class=Regex.Match(code, @"(Class)\s+(?<ClassName>\w+)\s*(Inherits)");
			if(m_class.Success && m_class.Groups["ClassName"].Success)
			{
				return m_class.Groups["ClassName"].Value;
			}
			return string.Empty;
		}

		/// <summary>
		/// Returns the text from the first Private Sub InitializeComponent() to the last End Sub
		/// after it, excluding the End Sub itself. The backward LastIndexOf starts at the final
		/// character and covers everything after the Sub start. Returns empty when either marker is
		/// missing.
		/// </summary>
		protected override string GetText(string text)
		{
			int iEnd = -1;
			int iStart_initialize = text.IndexOf(INITIALIZECOMPONENT_VB);

			if(iStart_initialize != -1)
			{
				iEnd = text.LastIndexOf(ENDCOMPONENT_VB, text.Length-1, text.Length-1-iStart_initialize);
			}
			string subInitializeComponentText = string.Empty;


			int totalLength=iEnd-iStart_initialize;

			if(iStart_initialize!=-1 && iEnd!=-1 && iEnd>iStart_initialize)
			{
				subInitializeComponentText=text.Substring(iStart_initialize, totalLength);
			}
			return subInitializeComponentText;
		}

		/// <summary>
		/// Fills the two template placeholders with nameSpace and the layout file name. It then
		/// writes the result next to the layout as &lt;name&gt;.vb, replacing any existing file;
		/// for example, Reports\Report1.rpx gives Reports\Report1.vb. Returns that path and passes
		/// the text out through code.
		/// </summary>
		protected override string GenDefaultCodeFile(System.Text.Encoding encoding, string rpxFileName, string nameSpace, out string code)
		{
			code = string.Empty;
			string fileName = Path.GetFileNameWithoutExtension(rpxFileName);

			string path = Path.GetDirectoryName(rpxFileName);

			//Generate vb file with inheritable code
			code =Resources.ActiveReport_vb;
			code = code.Replace("[!output SAFE_NAMESPACE_NAME]", nameSpace);
			code = code.Replace("[!output SAFE_CLASS_NAME]", fileName);

			string codeFileName=string.Format(@"{0}\{1}.vb", path, fileName);
			FileStream s=new FileStream(codeFileName, FileMode.Create, FileAccess.Write, FileShare.None);
			BinaryWriter w = new BinaryWriter(s, encoding);

			w.Write(code.ToCharArray());
			s.Close();

			return codeFileName;
		}

		protected override string FindEventsInOldCode(string oldCode)
		{
			return string.Empty;
		}
	}
}
