/*
 * Exercises the ActiveReports Visual Studio package without a running IDE. It covers product
 * information from ARVsPackage6, the EditorFactory that turns a text buffer into a Designer pane,
 * and how the package passes debugger mode to open designers. Buffer stands in for IVsTextLines
 * through a transparent proxy. Open drives CreateEditorInstance with it and returns the pane, or
 * null when the factory gives no new view. Tests call OnChangeLineText on the pane before checking
 * what it loaded from the buffer.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.Remoting.Messaging;
using System.Runtime.Remoting.Proxies;
using DataDynamics.ActiveReports.Design;
using DataDynamics.ActiveReports.Package;
using DataDynamics.ActiveReports.Package.Editor;
using Microsoft.VisualStudio;
using Microsoft.VisualStudio.Shell.Interop;
using Microsoft.VisualStudio.TextManager.Interop;
using Xunit;

// Mono cannot site the package (the Shell's ThreadHelper needs WPF), so these run what the package,
// its editor factory and its pane do without Visual Studio's services.
public class VsPackageTests
{
    /// <summary>
    /// Minimal layout the pane reads from the buffer: one detail section holding txtName and
    /// txtCity.
    /// </summary>
    const string Rpx = "<ActiveReportsLayout Version=\"3.1\"><Sections><Section Type=\"Detail\" Name=\"detail\">" +
        "<Control Type=\"TextBox\" Name=\"txtName\" /><Control Type=\"TextBox\" Name=\"txtCity\" /></Section></Sections></ActiveReportsLayout>";

    /// <summary>A one-line text buffer, as the IDE hands it to the editor factory.</summary>
    class Buffer : RealProxy
    {
        /// <summary>
        /// The whole layout is held as a single line, which is why GetLineCount answers 1.
        /// </summary>
        public string Text = Rpx;
        public Buffer() : base(typeof(IVsTextLines)) { }
        public override IMessage Invoke(IMessage msg)
        {
            IMethodCallMessage call = (IMethodCallMessage)msg;
            // Out parameters are answered by overwriting their slots in a copy of the arguments,
            // and every call returns 0, S_OK.
            object[] a = (object[])call.Args.Clone();
            if (call.MethodName == "GetLineCount") a[0] = 1;
            else if (call.MethodName == "GetLengthOfLine") a[1] = Text.Length;
            else if (call.MethodName == "GetLineText") a[4] = Text.Substring((int)a[1], (int)a[3] - (int)a[1]);
            return new ReturnMessage(0, a, a.Length, call.LogicalCallContext, call);
        }
    }

    static Designer Open(EditorFactory factory, Buffer buffer, out string caption)
    {
        IntPtr view, data;
        Guid cmdUI;
        int flags;
        // The call passes the CEF_OPENFILE flag and the buffer as its IUnknown pointer, and must
        // return S_OK even when no new view is produced.
        Assert.Equal(VSConstants.S_OK, factory.CreateEditorInstance(VSConstants.CEF_OPENFILE, "Report1.rpx", null, null, 0,
            Marshal.GetIUnknownForObject(buffer.GetTransparentProxy()), out view, out data, out caption, out cmdUI, out flags));
        // A zero view pointer means the factory kept its existing pane and created nothing new.
        return view == IntPtr.Zero ? null : (Designer)Marshal.GetObjectForIUnknown(view);
    }

    [Fact]
    public void InstalledProductInformationComesFromTheResources()
    {
        IVsInstalledProduct product = new ARVsPackage6();
        string name, details, id;
        uint splash;
        product.OfficialName(out name);
        product.ProductDetails(out details);
        product.ProductID(out id);
        product.IdBmpSplash(out splash);
        Assert.Equal("ActiveReports 6 Package", name);
        Assert.Equal("Package for ActiveReports 6.0 for Microsoft Visual Studio.", details);
        Assert.Equal("1", id);
        Assert.Equal(402u, splash);
    }

    [Fact]
    public void EditorFactoryOpensOnePaneThatLoadsTheReportFromItsBuffer()
    {
        ARVsPackage6 package = new ARVsPackage6();
        EditorFactory factory = new EditorFactory(package);
        Buffer buffer = new Buffer();
        string caption;
        IntPtr view, data;
        Guid cmdUI;
        int flags;
        // Without CEF_OPENFILE and a buffer, the factory refuses with E_INVALIDARG.
        Assert.Equal(VSConstants.E_INVALIDARG, factory.CreateEditorInstance(0, "Report1.rpx", null, null, 0, IntPtr.Zero,
            out view, out data, out caption, out cmdUI, out flags));

        Designer pane = Open(factory, buffer, out caption);
        Assert.Equal("ActiveReports Designer", caption);
        ((IVsTextLinesEvents)pane).OnChangeLineText(null, 1);
        Assert.Equal(4, pane.Components.Count); // the report, its section and two text boxes
        // The loaded report must be both the designer's root component and the package's Report.
        Assert.Same(pane.DesignerHost.RootComponent, package.Report);

        // The factory keeps one pane: a second request only switches its view.
        Assert.Null(Open(factory, buffer, out caption));
        ((IVsWindowPane)pane).ClosePane();
        // After ClosePane the factory is free to open a fresh pane.
        Assert.NotNull(Open(factory, buffer, out caption));
    }

    [Fact]
    public void PackageHandsDebuggerModeToItsDesignersAndForgetsClosedOnes()
    {
        ARVsPackage6 package = new ARVsPackage6();
        string caption;
        Designer pane = Open(new EditorFactory(package), new Buffer(), out caption);
        ((IVsTextLinesEvents)pane).OnChangeLineText(null, 1);
        pane.DesignerHost.Activate();

        ((IVsDebuggerEvents)package).OnModeChange(DBGMODE.DBGMODE_Break);
        // Break mode disables the open pane, and returning to design mode enables it again.
        Assert.False(pane.Enabled);
        ((IVsDebuggerEvents)package).OnModeChange(DBGMODE.DBGMODE_Design);
        Assert.True(pane.Enabled);

        ((IVsWindowPane)pane).ClosePane();
        ((IVsDebuggerEvents)package).OnModeChange(DBGMODE.DBGMODE_Run);
        // Once closed, the pane no longer receives mode changes, so Run mode leaves it enabled as
        // design mode left it.
        Assert.True(pane.Enabled);
    }
}
