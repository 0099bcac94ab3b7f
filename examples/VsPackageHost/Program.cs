// Plays Visual Studio's part for the ActiveReports package, as far as Mono loads the VS SDK: sites
// ARVsPackage6 with a minimal service provider, lets it register its .rpx editor factory, opens a
// report through the factory on a text buffer, and drives the package's debugger events and the
// editor's undo command. Mono stops short of VS: the Shell's ThreadHelper needs WPF (so the package
// cannot be sited: no Initialize, no commands) and the pane cannot be parented (no user32).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Runtime.InteropServices;
using DataDynamics.ActiveReports.Package;
using Microsoft.VisualStudio;
using Microsoft.VisualStudio.OLE.Interop;
using Microsoft.VisualStudio.Shell.Interop;
using Microsoft.VisualStudio.TextManager.Interop;

static class Program
{
    const string Rpx = "<ActiveReportsLayout Version=\"3.1\"><Sections><Section Type=\"Detail\" Name=\"detail\">" +
        "<Control Type=\"TextBox\" Name=\"txtName\" DataField=\"Name\" /></Section></Sections></ActiveReportsLayout>";

    [STAThread]
    static int Main()
    {
        VsHost host = new VsHost();
        TextBuffer buffer = new TextBuffer(Rpx);
        ARVsPackage6 package = new ARVsPackage6();
        try
        {
            ((IVsPackage)package).SetSite(host);
        }
        catch (System.IO.FileNotFoundException ex)
        {
            // The Shell's ThreadHelper needs WPF, which Mono lacks: Initialize (commands, editor factory
            // registration) cannot run here, so the factory is made and registered as Initialize does.
            Console.WriteLine("package not sited: " + ex.Message);
            uint cookie;
            Guid factoryGuid = typeof(DataDynamics.ActiveReports.Package.Editor.EditorFactory).GUID;
            host.RegisterEditor(ref factoryGuid, new DataDynamics.ActiveReports.Package.Editor.EditorFactory(package), out cookie);
        }
        Console.WriteLine("editor factory registered: " + (host.Factory != null));
        string name;
        ((IVsInstalledProduct)package).OfficialName(out name);
        Console.WriteLine("installed product: " + name);

        Guid logical = VSConstants.LOGVIEWID_Code;
        string physical;
        host.Factory.MapLogicalView(ref logical, out physical);
        Console.WriteLine("logical Code view maps to physical view '" + physical + "'");

        IntPtr view, data;
        string caption;
        Guid cmdUI;
        int flags;
        int hr = host.Factory.CreateEditorInstance(VSConstants.CEF_OPENFILE, "Report1.rpx", null, null, 0,
            Marshal.GetIUnknownForObject(buffer.Proxy), out view, out data, out caption, out cmdUI, out flags);
        var pane = (DataDynamics.ActiveReports.Design.Designer)Marshal.GetObjectForIUnknown(view);
        Console.WriteLine("editor '" + caption + "' created: hr=" + hr);

        try
        {
            IntPtr hwnd;
            ((IVsWindowPane)pane).CreatePaneWindow(IntPtr.Zero, 0, 0, 800, 600, out hwnd);
        }
        catch (TypeLoadException ex)
        {
            // The report is read from the buffer first; parenting the pane to VS's window needs user32.
            Console.WriteLine("pane window not parented: " + ex.Message);
        }
        Console.WriteLine("designer loaded " + pane.Components.Count + " components from the buffer; package's active report set: " + (package.Report != null));

        // The IDE activates the document window and reports the debugger's mode to the package.
        pane.DesignerHost.Activate();
        ((IVsDebuggerEvents)package).OnModeChange(DBGMODE.DBGMODE_Run);
        Console.WriteLine("debugger running: designer enabled = " + pane.Enabled);
        ((IVsDebuggerEvents)package).OnModeChange(DBGMODE.DBGMODE_Design);
        Console.WriteLine("debugger stopped: designer enabled = " + pane.Enabled);

        OLECMD[] undo = { new OLECMD { cmdID = (uint)VSConstants.VSStd97CmdID.MultiLevelUndo } };
        Guid std97 = VSConstants.GUID_VSStandardCommandSet97;
        ((IOleCommandTarget)pane).QueryStatus(ref std97, 1, undo, IntPtr.Zero);
        Console.WriteLine("undo command status: " + (OLECMDF)undo[0].cmdf);

        ((IVsWindowPane)pane).ClosePane();
        return 0;
    }
}

/// <summary>The IDE's service provider: registers the package's editor factory and sites it.</summary>
class VsHost : Microsoft.VisualStudio.OLE.Interop.IServiceProvider, IVsRegisterEditors
{
    public IVsEditorFactory Factory;
    readonly Dictionary<Guid, object> services = new Dictionary<Guid, object>();

    public VsHost()
    {
        services[typeof(SVsRegisterEditors).GUID] = this;
    }

    public int QueryService(ref Guid guidService, ref Guid riid, out IntPtr ppvObject)
    {
        object service;
        ppvObject = services.TryGetValue(guidService, out service) ? Marshal.GetIUnknownForObject(service) : IntPtr.Zero;
        return ppvObject == IntPtr.Zero ? VSConstants.E_NOINTERFACE : VSConstants.S_OK;
    }

    public int RegisterEditor(ref Guid rguidEditor, IVsEditorFactory pVsPF, out uint pdwCookie)
    {
        Factory = pVsPF;
        pdwCookie = 1;
        return pVsPF.SetSite(this);
    }

    public int UnregisterEditor(uint dwCookie)
    {
        Factory = null;
        return VSConstants.S_OK;
    }
}
