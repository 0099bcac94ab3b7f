/*
 * Runs the ActiveReports converter on temporary files. Convert writes the Rpx layout and an old
 * code file side by side, wraps them in a CSharpReport or VBReport and passes that to
 * ARReportConverter.Convert. The tests then read the rewritten code and the generated resx. Each
 * test instance gets its own root folder under the temp path, and Dispose deletes it with its
 * contents. Ide fakes the Visual Studio automation objects with transparent proxies whose answers
 * depend only on the called member's name, so ModifyWebConfig and ConvertReports can run without
 * the IDE.
 */
using System;
using System.Collections;
using System.IO;
using System.Reflection;
using System.Runtime.Remoting;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.Xml;
using DataDynamics.ActiveReports.Converter;
using EnvDTE;
using Xunit;

public class ReportConverterTests : IDisposable
{
    /// <summary>
    /// Layout shared by the conversion tests: one detail section named detail with text boxes
    /// txtName and txtCity of width 3, plus a script block. AssertConverted checks for these names.
    /// </summary>
    const string Rpx = @"<ActiveReportsLayout Version=""3.1"" PrintWidth=""6.5""><Sections>
  <Section Type=""Detail"" Name=""detail"" Height=""0.3"">
    <Control Type=""TextBox"" Name=""txtName"" DataField=""Name"" Left=""0"" Width=""3"" />
    <Control Type=""TextBox"" Name=""txtCity"" DataField=""City"" Left=""3"" Width=""3"" />
  </Section></Sections><Script>void ActiveReport_ReportStart() { }</Script></ActiveReportsLayout>";

    // ModifyNonVS leaves a "<dir>\tempCode" name beside the folder under Mono, so each test works one level down.
    readonly string root = Path.Combine(Path.GetTempPath(), "arconv-" + Guid.NewGuid().ToString("N"));
    /// <summary>
    /// Folder holding every file a test writes, one level below root.
    /// </summary>
    readonly string dir;

    public ReportConverterTests()
    {
        dir = Path.Combine(root, "reports");
        Directory.CreateDirectory(dir);
    }

    public void Dispose() { Directory.Delete(root, true); }

    /// <summary>
    /// Both files share the base name, so the layout sits beside the code file. Passing writeRpx
    /// false leaves the layout missing to exercise the failure path.
    /// </summary>
    Report Convert(string name, string code, bool vb, bool writeRpx = true)
    {
        string rpx = Path.Combine(dir, name + ".rpx"), file = Path.Combine(dir, name + (vb ? ".vb" : ".cs"));
        if (writeRpx) File.WriteAllText(rpx, Rpx);
        File.WriteAllText(file, code);
        Report report = vb ? (Report)new VBReport(rpx, file) : new CSharpReport(rpx, file);
        // Failures are reported per report through Report.Error, which the tests read after this
        // call returns.
        ARReportConverter.Convert(new ArrayList { report });
        return report;
    }

    static void AssertConverted(string code, string resx, string me)
    {
        // me is "this" for C# and "Me" for VB. The field creation check ignores case, so VB's
        // casing of the type also passes.
        Assert.Contains("InitializeComponent()", code);
        Assert.DoesNotContain("InitializeReport", code);
        Assert.Contains(me + ".txtName = new DataDynamics.ActiveReports.TextBox()", code, StringComparison.OrdinalIgnoreCase);
        Assert.Contains(me + ".detail.Controls.Add(" + me + ".txtCity)", code);
        // Guards against the namespace being prefixed onto a name that already carries it.
        Assert.DoesNotContain("DataDynamics.DataDynamics", code);
        // Load throws if the resx is not well-formed XML, and the file must also end with its
        // closing root tag.
        new XmlDocument().Load(resx);
        Assert.EndsWith("</root>", File.ReadAllText(resx).TrimEnd(), StringComparison.Ordinal);
    }

    [Fact]
    public void CSharpReportBecomesInitializeComponentAndResx()
    {
        // Old-style report whose constructor calls InitializeReport, which loads the layout from a
        // resource named after the rpx.
        string old = "using DataDynamics.ActiveReports;\nnamespace Samples\n{\n    public class Report1 : ActiveReport\n    {\n" +
            "        public Report1() { InitializeReport(); }\n        private void InitializeReport()\n        {\n" +
            "            this.LoadLayout(this.GetType(), \"Samples.Report1.rpx\");\n        }\n    }\n}\n";
        Report report = Convert("Report1", old, false);
        Assert.Null(report.Error);
        string code = File.ReadAllText(Path.Combine(dir, "Report1.cs"));
        AssertConverted(code, Path.Combine(dir, "Report1.resx"), "this");
        // The base type must come out fully qualified, even though the old code named it through a
        // using directive.
        Assert.Contains("public class Report1 : DataDynamics.ActiveReports.ActiveReport", code);
        Assert.Contains("private DataDynamics.ActiveReports.TextBox txtName;", code);
        Assert.Contains("this.txtCity.DataField = \"City\";", code);
    }

    [Fact]
    public void VBReportBecomesInitializeComponentAndResx()
    {
        string old = "Public Class Report2\n    Inherits DataDynamics.ActiveReports.ActiveReport\n" +
            "#Region \"ActiveReports Designer generated code\"\n" +
            "    Private txtName As DataDynamics.ActiveReports.TextBox = Nothing\n" +
            "    Public Sub InitializeReport()\n        Me.LoadLayout(Me.GetType, \"Report2.rpx\")\n    End Sub\n#End Region\nEnd Class\n";
        Report report = Convert("Report2", old, true);
        Assert.Null(report.Error);
        string code = File.ReadAllText(Path.Combine(dir, "Report2.vb"));
        AssertConverted(code, Path.Combine(dir, "Report2.resx"), "Me");
        Assert.Contains("Inherits DataDynamics.ActiveReports.ActiveReport\n", code);
        // The layout's width of 3 must be written as a VB single-precision literal with the "!"
        // suffix.
        Assert.Contains("Me.txtName.Width = 3!", code);
    }

    [Fact]
    public void MissingRpxLeavesCodeFileAndGivesReason()
    {
        const string old = "public class Report3 : ActiveReport { }";
        Report report = Convert("Report3", old, false, writeRpx: false);
        // The error names the missing layout file. The code file must stay exactly as written, and
        // no resx may appear.
        Assert.Contains("Report3.rpx", report.Error);
        Assert.Equal(old, File.ReadAllText(Path.Combine(dir, "Report3.cs")));
        Assert.False(File.Exists(Path.Combine(dir, "Report3.resx")));
    }

    [Fact]
    public void EventSubscribedFirstInInitializeReportIsKept()
    {
        string old = "namespace Samples\n{\n    public class Report4 : ActiveReport\n    {\n        private void InitializeReport()\n        {\n" +
            "            this.ReportStart += new System.EventHandler(this.Report4_ReportStart);\n        }\n    }\n}\n";
        // Event wiring already present in InitializeReport must survive the rewrite.
        Assert.Null(Convert("Report4", old, false).Error);
        Assert.Contains("this.ReportStart += new System.EventHandler(this.Report4_ReportStart);", File.ReadAllText(Path.Combine(dir, "Report4.cs")));
    }

    /// <summary>An IDE object (project, item, DTE, UI service): answers each call by its member name.</summary>
    class Ide : RealProxy, IRemotingTypeInfo
    {
        /// <summary>
        /// Maps a called member name, such as "get_FileName", to the value returned. Arguments are
        /// ignored.
        /// </summary>
        readonly Func<string, object> answer;
        public string TypeName { get; set; }
        /// <summary>
        /// Returning true lets the proxy be cast to any interface, so one object can stand in for
        /// any IDE type.
        /// </summary>
        public bool CanCastTo(Type type, object o) { return true; }
        Ide(Type type, Func<string, object> answer) : base(type) { this.answer = answer; }
        public static T Of<T>(Func<string, object> answer) { return (T)new Ide(typeof(T), answer).GetTransparentProxy(); }
        public override IMessage Invoke(IMessage msg)
        {
            IMethodCallMessage call = (IMethodCallMessage)msg;
            // GetHashCode and Equals are answered by the proxy itself, so it can be compared by
            // identity and used as a key. All other calls go to answer, and no out arguments are
            // set.
            object result = call.MethodName == "GetHashCode" ? GetHashCode() : call.MethodName == "Equals" ? (object)(call.Args[0] == GetTransparentProxy()) : answer(call.MethodName);
            return new ReturnMessage(result, null, 0, call.LogicalCallContext, call);
        }
    }

    [Fact]
    public void WebConfigWithoutOldEntriesIsSavedWithTheDocumentAssembly()
    {
        string config = Path.Combine(dir, "web.config");
        File.WriteAllText(config, "<configuration><system.web><compilation /></system.web></configuration>");
        // Every member of item returns the config path, every member of items returns item, and
        // every member of the project returns items. Whatever the converter asks, the chain
        // therefore leads to web.config.
        ProjectItem item = Ide.Of<ProjectItem>(m => config);
        ProjectItems items = Ide.Of<ProjectItems>(m => item);
        ARReportConverter.ModifyWebConfig(Ide.Of<Project>(m => items));
        // The converter must add an assembly entry for ActiveReports.Document to the file.
        Assert.Contains("<add assembly=\"ActiveReports.Document, Version=", File.ReadAllText(config));
    }

    [Fact]
    public void BackupKeepsSameNamedReportsOfTwoSubfolders()
    {
        string projectFile = Path.Combine(dir, "Reports.csproj");
        File.WriteAllText(projectFile, "<Project />");
        // get_FileName gives the project file, and every other member returns the same GUID
        // string.
        Project project = Ide.Of<Project>(m => m == "get_FileName" ? projectFile : "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}");
        ArrayList reports = new ArrayList();
        foreach (string folder in new[] { "a", "b" })
        {
            string name = Path.Combine(Directory.CreateDirectory(Path.Combine(dir, folder)).FullName, "Report1");
            File.WriteAllText(name + ".rpx", Rpx);
            File.WriteAllText(name + ".cs", folder);
            Report report = new CSharpReport(name + ".rpx", name + ".cs");
            // The private project field is set by reflection because these reports are built
            // outside the IDE.
            typeof(Report).GetField("project", BindingFlags.NonPublic | BindingFlags.Instance).SetValue(report, project);
            reports.Add(report);
        }
        // Each report's Modify then needs the IDE and fails; its message goes to the UI service.
        new ARReportConverter(Ide.Of<DTE>(m => "17.0"), Ide.Of<IUIService>(m => null)).ConvertReports(reports, new ProgressBar());
        // Backups keep each report's subfolder under ARConverterBackup, so the two Report1.cs
        // files, each holding its folder's name, do not overwrite each other.
        Assert.Equal("a", File.ReadAllText(Path.Combine(dir, "ARConverterBackup", "a", "Report1.cs")));
        Assert.Equal("b", File.ReadAllText(Path.Combine(dir, "ARConverterBackup", "b", "Report1.cs")));
    }
}
