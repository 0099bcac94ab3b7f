/*
 * Hosts the report designer inside the Visual Studio shell: it registers an editor factory for
 * .rpx files, a Report Explorer tool window, a converter command and toolbar combos for font name,
 * font size, style and zoom. Designer hosts are handed in through IPackageService.AddHost and
 * hooked for Activated, Deactivated and LoadComplete, so the active root component, the explorer's
 * report and the active host's IVsPackageIntegration service stay in step with the designer that
 * has focus. The combo handlers read and write values only through that integration service and do
 * nothing while it is null. Debugger mode changes and build start are relayed to the integration
 * service of every tracked host, and the remaining IPackageService members add assembly references
 * to projects, patch web.config, build, and write to the Output window.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel.Design;
using System.Runtime.InteropServices;
using System.Globalization;
using System.Reflection;
using System.IO;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using System.ComponentModel;
using System.Diagnostics.CodeAnalysis;
using System.Xml;

using EnvDTE;
using VSLangProj;
using Microsoft.VisualStudio;
using Microsoft.VisualStudio.Shell;

using Microsoft.VisualStudio.Shell.Interop;
using Microsoft.Win32;
using SmartAssembly.Attributes;
using DataDynamics.ActiveReports.Converter;
using DataDynamics.ActiveReports.Design;

namespace DataDynamics.ActiveReports.Package
{
    #region Register the package

    /// <summary>
    /// Registration data read at install time: the registry root, a tool window tied to a UI
    /// context, auto-loading when that context becomes active, and the .rpx editor factory bound to
    /// several project types with the same priority value of 32.
    /// </summary>
    [DefaultRegistryRoot("Software\\Microsoft\\VisualStudio\\8.0Exp")]
    [PackageRegistration(UseManagedResourcesOnly = true)]
    [ProvideLoadKey("Standard", "6.0", "ActiveReports 6", "GrapeCity, inc.", 101)]
    [ProvideMenuResource(1000, 1)]
    [ProvideToolWindow(typeof(ARVsPackage6.ReportExplorerWindowPane))]
    [ProvideToolWindowVisibility(typeof(ARVsPackage6.ReportExplorerWindowPane), GuidList.guidStrCommandUIContext)]
    [ProvideAutoLoad(GuidList.guidStrCommandUIContext)]
    [Guid(GuidList.guidStrARVsPackagePkg)]
    [ProvideEditorLogicalView(typeof(Editor.EditorFactory), "{7651a701-06e5-11d1-8ebd-00a0c90f26ea}")]
    [ProvideEditorLogicalView(typeof(Editor.EditorFactory), "{7651a702-06e5-11d1-8ebd-00a0c90f26ea}")]
    [ProvideEditorExtension(typeof(Editor.EditorFactory), ".rpx", 32, ProjectGuid = "{A2FE74E1-B743-11d0-AE1A-00A0C90FFFC3}")]
  	[ProvideEditorExtension(typeof(Editor.EditorFactory), ".rpx", 32, ProjectGuid = "{2150E333-8FDC-42a3-9474-1A3956D46DE8}")]
    [ProvideEditorExtension(typeof(Editor.EditorFactory), ".rpx", 32, ProjectGuid = "{F184B08F-C81C-45F6-A57F-5ABD9991F28F}")]
  	[ProvideEditorExtension(typeof(Editor.EditorFactory), ".rpx", 32, ProjectGuid = "{FAE04EC0-301F-11D3-BF4B-00C04F79EFBC}")] //C# project
  	[ProvideEditorExtension(typeof(Editor.EditorFactory), ".rpx", 32, ProjectGuid = "{E6FDF86B-F3D1-11D4-8576-0002A516ECE8}")]
  	public class ARVsPackage6 : Microsoft.VisualStudio.Shell.Package, IVsInstalledProduct, IVsDebuggerEvents, IVsUpdateSolutionEvents, IPackageService
    #endregion
    {
        // Integration service of the currently active designer host; set in host_Activated and
        // cleared in host_Deactivated, so every combo handler returns early while no report
        // designer has focus.
        private IVsPackageIntegration _packageIntegration;

        // Keys are the tracked IDesignerHost objects and values are the root component captured
        // when the host was added; RemoveHost falls back on that value when the host no longer
        // exposes a report as its root.
        private readonly Hashtable designerHost = new Hashtable();

        // Root component of the host most recently activated or loaded; Report exposes it as an
        // ActiveReport, giving null when it is some other component.
        private System.ComponentModel.IComponent activeComponent;

        private Editor.EditorFactory editorFactory;

        // Cookie from AdviseDebuggerEvents, passed back to UnadviseDebuggerEvents on deactivation;
        // every activation overwrites it with the newest cookie.
        private uint _debuggerEventsCookie;

        // Cookie from AdviseUpdateSolutionEvents, used the same way as the debugger cookie and
        // overwritten on every activation.
        private uint _solutionEventsCookie;

        #region ReportExplorer Window Class

        // Tool window pane whose only content is a ReportExplorer control filling the frame; the
        // Guid attribute is the identity the shell uses to find and persist this window.
        [Guid(GuidList.guidStrReportToolwindowPane)]
        [DoNotObfuscateType]
        private class ReportExplorerWindowPane : ToolWindowPane
        {
            /// <summary>
            /// Created lazily by the SelectionContainer getter and reused, so the same container
            /// object is always the one pushed to ITrackSelection.
            /// </summary>
            private Microsoft.VisualStudio.Shell.SelectionContainer _selectionContainer;
            /// <summary>
            /// Stays null until OnToolWindowCreated fetches it from the frame's services.
            /// </summary>
            private ITrackSelection _trackSelection;
            private ReportExplorer _reportExplorer;

            /// <summary>
            /// Passes no service provider to the base pane; services become reachable once the
            /// shell sites the pane in its frame.
            /// </summary>
            public ReportExplorerWindowPane()
                : base(null)
            {
                // The control is built here rather than on demand, so Window already has something
                // to return when the shell creates the frame.
                InitializeComponent();
            }

            /// <summary>
            /// Size and Location only matter before docking, because Dock.Fill resizes the control
            /// to the frame's client area.
            /// </summary>
            private void InitializeComponent()
            {
                _reportExplorer = new ReportExplorer();
                this._reportExplorer.Dock = System.Windows.Forms.DockStyle.Fill;
                this._reportExplorer.Location = new System.Drawing.Point(0, 0);
                this._reportExplorer.Name = "reportExplorer";
                this._reportExplorer.ReportDesigner = null;
                this._reportExplorer.Size = new System.Drawing.Size(1125, 728);
                this._reportExplorer.TabIndex = 0;
            }

            /// <summary>
            /// Lazily creates the container on first read and returns the same instance on every
            /// later read.
            /// </summary>
            internal Microsoft.VisualStudio.Shell.SelectionContainer SelectionContainer
            {
                get
                {
                    if (this._selectionContainer == null)
                    {
                        this._selectionContainer = new Microsoft.VisualStudio.Shell.SelectionContainer(false, false);
                    }
                    return this._selectionContainer;
                }
            }

            internal ITrackSelection TrackSelection
            {
                get { return _trackSelection; }
            }

            /// <summary>
            /// Runs after the frame exists, which is the first point at which frame services such
            /// as ITrackSelection can be fetched.
            /// </summary>
            public override void OnToolWindowCreated()
            {
                base.OnToolWindowCreated();
                // The owning package is always ARVsPackage6, because only this package registers
                // the pane type.
                ARVsPackage6 package = (ARVsPackage6)Package;

                this._trackSelection = this.GetService(typeof(ITrackSelection)) as ITrackSelection;
                // Pushes the (initially empty) selection container so the Properties window starts
                // tracking this tool window.
                this._trackSelection.OnSelectChange(this.SelectionContainer);

                this.Caption = Resources.ReportExplorerCaption;
                // Shows the report that was already active before the window opened; later changes
                // arrive through the package's Report setter and the host event handlers.
                this._reportExplorer.Report = package.Report;
            }

            /// <summary>
            /// The shell embeds whatever this returns in the tool window frame.
            /// </summary>
            public override IWin32Window Window
            {
                get { return this.ReportExplorer; }
            }

            public ReportExplorer ReportExplorer
            {
                get { return this._reportExplorer; }
            }
        }
        #endregion
        #region package initialize

        // The shell constructs the package with no arguments; all setup waits for Initialize, when
        // the package is sited and services are available.
        public ARVsPackage6()
        {
        }

        // Order matters: the base call sites the package, so the service registration, editor
        // factory and command service lookup that follow can reach shell services.
        protected override void Initialize()
        {
            base.Initialize();

            IServiceContainer container = this;
            // The true argument promotes the service to the shell's service provider, so designer
            // code outside this package can query IPackageService.
            container.AddService(typeof(IPackageService), this, true);

            // The .rpx editor advertised by ProvideEditorExtension
            editorFactory = new Editor.EditorFactory(this);
            // Registers the factory behind the .rpx editor extension declared in the class
            // attributes; the instance is kept so Dispose can release it.
            RegisterEditorFactory(editorFactory);

            // Add our command handlers for menu (commands must exist in the .vsct file)
            OleMenuCommandService service = GetService(typeof(IMenuCommandService)) as OleMenuCommandService;

            // Without a command service, no commands are added and the explorer tool window is not
            // created here; OnShowToolWindow can still create it later.
            if (null != service)
            {
                // Create the command for the tool window
                CommandID toolwndCommandID = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdViewMenuExplorer);
                // View menu command that opens (creating if needed) the Report Explorer window.
                MenuCommand menuToolWin = new MenuCommand(new EventHandler(OnShowToolWindow), toolwndCommandID);
                service.AddCommand(menuToolWin);

                // Toggle command: hides the explorer if it is showing, otherwise shows it.
                CommandID toggleReportExplorerCommandID = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdToggleViewExplorer);
                menuToolWin = new MenuCommand(new EventHandler(OnToogleToolWindow), toggleReportExplorerCommandID);
                service.AddCommand(menuToolWin);

                CommandID convertCommandID = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdRPXConverter);
                menuToolWin = new MenuCommand(new EventHandler(OnConvertReport), convertCommandID);
                service.AddCommand(menuToolWin);

                //FontNameCombo command
                CommandID fontNameComboCommand = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdFontCombo);
                // Each combo is a pair of commands: this one gets or sets the current value, and
                // the matching fill command supplies the drop-down list.
                OleMenuCommand fontNameOleComboCommand = new OleMenuCommand(new EventHandler(OnFontCombo), fontNameComboCommand);
                // BeforeQueryStatus lets the enabled state follow the active designer each time
                // the shell refreshes command UI.
                fontNameOleComboCommand.BeforeQueryStatus += new EventHandler(OnFontComboQueryStatus);
                // Starts disabled so the combo is inert until a query status handler sees an
                // active integration service.
                fontNameOleComboCommand.Enabled = false;
                service.AddCommand(fontNameOleComboCommand);

                // Fill commands carry no BeforeQueryStatus; their handlers only write a string
                // array into the command's OutValue.
                CommandID fontNameComboCommandfill = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdFontComboFill);
                fontNameOleComboCommand = new OleMenuCommand(new EventHandler(OnFontComboFill), fontNameComboCommandfill);
                service.AddCommand(fontNameOleComboCommand);

                //FontSize command
                CommandID fontSizeComboCommand = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdSizeCombo);
                // Font size combo, enabled by the same font-tools flag as the font name combo.
                OleMenuCommand fontSizeOleComboCommand = new OleMenuCommand(new EventHandler(OnSizeCombo), fontSizeComboCommand);
                fontSizeOleComboCommand.BeforeQueryStatus += new EventHandler(OnSizeComboQueryStatus);
                fontSizeOleComboCommand.Enabled = false;
                service.AddCommand(fontSizeOleComboCommand);

                CommandID FontSizeComboCommandfill = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdSizeComboFill);
                fontSizeOleComboCommand = new OleMenuCommand(new EventHandler(OnSizeComboFill), FontSizeComboCommandfill);
                service.AddCommand(fontSizeOleComboCommand);

                //Style command
                CommandID styleComboCommand = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdStyleCombo);
                // Style combo; its value is passed to the integration service as a style sheet
                // name.
                OleMenuCommand styleOleComboCommand = new OleMenuCommand(new EventHandler(OnStyleCombo), styleComboCommand);
                styleOleComboCommand.BeforeQueryStatus += new EventHandler(OnStyleComboQueryStatus);
                styleOleComboCommand.Enabled = false;
                service.AddCommand(styleOleComboCommand);

                CommandID styleComboCommandfill = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdStyleComboFill);
                styleOleComboCommand = new OleMenuCommand(new EventHandler(OnStyleComboFill), styleComboCommandfill);
                service.AddCommand(styleOleComboCommand);

                //Zoom Command
                CommandID zoomComboCommand = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdZoomCombo);
                // Zoom combo, enabled through its own zoom-tools flag rather than the font-tools
                // flag.
                OleMenuCommand zoomOleComboCommand = new OleMenuCommand(new EventHandler(OnZoomCombo), zoomComboCommand);
                zoomOleComboCommand.BeforeQueryStatus += new EventHandler(OnZoomComboBeforeQueryStatus);
                zoomOleComboCommand.Enabled = false;
                service.AddCommand(zoomOleComboCommand);

                CommandID zoomComboCommandFill = new CommandID(GuidList.guidARVsPackageCmdSet, (int)PkgCmdIDList.cmdZoomComboFill);
                zoomOleComboCommand = new OleMenuCommand(new EventHandler(OnZoomComboFill), zoomComboCommandFill);
                service.AddCommand(zoomOleComboCommand);

                // Called last, after every command exists; if it fails the pane stays null and is
                // created on demand when the explorer is first shown.
                CreateReportExplorerTool();
            }
        }

        // The pane and factory fields are set to null after disposal so a repeated Dispose call
        // skips them before reaching the base implementation.
        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (_reportExplorerWindowPane != null)
                {
                    _reportExplorerWindowPane.Dispose();
                    _reportExplorerWindowPane = null;
                }

                if (editorFactory != null)
                {
                    editorFactory.Dispose();
                    editorFactory = null;
                }
            }

            base.Dispose(disposing);
        }

        // canClose must be assigned before any use of the out parameter; the value the shell
        // receives is whatever the base implementation then writes into it.
        protected override int QueryClose(out bool canClose)
        { 
            canClose = true;
            return base.QueryClose(out canClose);
        }

        #endregion

        #region IVsInstalledProduct Members

        // IVsInstalledProduct members give the shell fixed resource ids and resource strings for
        // its splash and About box; each returns 0, which is S_OK.
        public int IdBmpSplash(out uint pIdBmp)
        {
            pIdBmp = 402;
            return 0;
        }

        // The string comes from the package's managed resources, so localizing the resources
        // changes what the About box shows.
        public int ProductDetails(out string pbstrProductDetails)
        {
            pbstrProductDetails = Resources.ProductDetails;
            return 0;
        }

        public int IdIcoLogoForAboutbox(out uint pIdIco)
        {
            pIdIco = 400;
            return 0;
        }

        public int ProductID(out string pbstrPID)
        {
            pbstrPID = Resources.ProductID;
            return 0;
        }

        public int OfficialName(out string pbstrName)
        {
            pbstrName = Resources.OfficialName;
            return 0;
        }

        #endregion

        #region Properties
        // Set either by CreateReportExplorerTool during Initialize or on demand by
        // OnShowToolWindow; stays null if both attempts fail.
        ReportExplorerWindowPane _reportExplorerWindowPane;

        // Returns null until the pane exists, which is why every caller in the package tests it
        // before use.
        internal ReportExplorer ReportExplorer
        {
            get
            {
                if (this._reportExplorerWindowPane != null)
                    return this._reportExplorerWindowPane.ReportExplorer;
                return null;
            }
        }

        // Write-only: unlike the Report setter it does not update the explorer, so callers that
        // need the explorer refreshed set it separately.
        internal System.ComponentModel.IComponent ActiveComponent
        {
            set
            {
                this.activeComponent = value;
            }
        }

        // Reading gives null whenever the active component is not an ActiveReport.
        public ActiveReport Report
        {
            get
            {
                return this.activeComponent as ActiveReport;
            }
            // The explorer is updated only when the reference actually changes, so assigning the
            // current report again does no work.
            set
            {
                if (this.activeComponent != value)
                {
                    this.activeComponent = value;
                    if (this.ReportExplorer != null)
                    {
                        ReportExplorer.Report = this.activeComponent as ActiveReport;
                    }
                }
            }
        }
        #endregion
        #region GetResourceString
        // Looks the string up through the shell's resource manager, keyed by this package's GUID
        // taken from its Guid attribute; it throws InvalidOperationException before the package is
        // sited and throws on any failing HRESULT from the lookup.
        internal string GetResourceString(string resourceName)
        {
            string resourceValue;
            IVsResourceManager resourceManager = (IVsResourceManager)GetService(typeof(SVsResourceManager));
            if (resourceManager == null)
            {
                throw new InvalidOperationException("VsPkg.cs in package; Could not get SVsResourceManager service. Make sure the package is Sited before calling this method");
            }

            Guid packageGuid = this.GetType().GUID;
            int hr = resourceManager.LoadResourceString(ref packageGuid, -1, resourceName, out resourceValue);
            ErrorHandler.ThrowOnFailure(hr);
            return resourceValue;
        }
        #endregion
        #region menu handler
        /// <summary>
        /// This function is the callback used to execute a command when the a menu item is clicked.
        /// See the Initialize method to see how the menu item is associated to this function using
        /// the OleMenuCommandService service and the MenuCommand class.
        /// </summary>
        private void OnShowToolWindow(object sender, EventArgs e)
        {
            // Get the instance number 0 of this tool window. This window is single instance so this instance
            // is actually the only one.
            // The last flag is set to true so that if the tool window does not exists it will be created.
            if (this._reportExplorerWindowPane == null)
            {
                // FindToolWindow with create set to true returns the existing instance 0 or
                // creates it, so a null result means creation failed outright.
                _reportExplorerWindowPane = (ReportExplorerWindowPane)this.FindToolWindow(typeof(ReportExplorerWindowPane), 0, true);
                if (this._reportExplorerWindowPane == null)
                {
                    throw new Exception("Failed to create ReportExplorer tool");
                }
            }
            // Reapplies the active report every time the window is shown, so a pane created after
            // a designer was activated still shows the right report.
            this.ReportExplorer.Report = this.Report;
            IVsWindowFrame windowFrame = (IVsWindowFrame)_reportExplorerWindowPane.Frame;
            // Show returns an HRESULT; a failure is turned into an exception rather than ignored.
            Microsoft.VisualStudio.ErrorHandler.ThrowOnFailure(windowFrame.Show());
        }
        // IsVisible returns S_OK only when the frame is showing; in that case the window is
        // hidden, in every other case, including a missing pane, OnShowToolWindow shows it.
        private void OnToogleToolWindow(object sender, EventArgs e)
        {
            if (this._reportExplorerWindowPane != null && ((IVsWindowFrame)this._reportExplorerWindowPane.Frame).IsVisible() == VSConstants.S_OK)
            {
                ((IVsWindowFrame)this._reportExplorerWindowPane.Frame).Hide();
                return;
            }

            this.OnShowToolWindow(sender,e);
        }

        // The converter needs both the automation object and the UI service; if either is missing
        // the command silently does nothing, and the using block disposes the converter even when
        // RunConverter throws.
        private void OnConvertReport(object sender, EventArgs e)
        {
            DTE dte = this.GetService(typeof(DTE)) as DTE;
            if (dte == null)
                return;

            IUIService uiService = this.GetService(typeof(IUIService)) as IUIService;
            if (uiService == null)
                return;

            using (ARReportConverter converter = new ARReportConverter(dte, uiService))
            {
                converter.RunConverter();
            }
        }

        // Last values exchanged with the integration service for each combo; a set call is skipped
        // when the incoming value equals the cached one, and each display query overwrites the
        // cache with the designer's current value.
        string selectedFontName;
        string selectedStyle;
        string selectedFontSize;
        string selectedZoomLevel;

        // The shell uses one handler for both directions: a non-null InValue means the user chose
        // or typed a font name, and a non-zero OutValue means the shell wants the text to display;
        // one call may do both.
        private void OnFontCombo(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (e == null)
                return;
            
            if (_packageIntegration == null)
                return;

            if (eventArgs.InValue != null)
            {
                string fontName = eventArgs.InValue as string;
                if (fontName != null)
                {
                    // Example: with "Arial" cached, choosing "Arial" again makes no SetFontName
                    // call, while choosing "Tahoma" sets the cache and forwards the name.
                    if (fontName != this.selectedFontName)
                    {
                        this.selectedFontName = fontName;
                        this._packageIntegration.SetFontName(this.selectedFontName);
                    }
                }

            }
            // OutValue points to a native VARIANT; the current font name is read back from the
            // designer and written there, refreshing the cache.
            if (eventArgs.OutValue != System.IntPtr.Zero)
            {
                this.selectedFontName = _packageIntegration.GetFontName();
                Marshal.GetNativeVariantForObject(this.selectedFontName, eventArgs.OutValue);
            }
        }

        // When no integration service exists the handler leaves Enabled as it was, so the combo
        // keeps its last state; otherwise the designer decides whether font tools apply.
        private void OnFontComboQueryStatus(object sender, EventArgs e)
        {
            OleMenuCommand command = (OleMenuCommand)sender;
            if (_packageIntegration == null)
                return;

            command.Enabled = _packageIntegration.GetFontToolsEnabled();
        }        

        // Fills the drop-down list: the designer's font names are marshalled as a string array
        // into the VARIANT at OutValue; a null list leaves OutValue untouched.
        private void OnFontComboFill(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            string[] earg = _packageIntegration.GetFontNames();
            if (earg != null)
            {
                Marshal.GetNativeVariantForObject(earg, eventArgs.OutValue);
            }
        }

        // Same get/set protocol as OnFontCombo, with the size kept as the string the combo shows
        // and forwarded through SetFontSize.
        private void OnSizeCombo(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            if (eventArgs.InValue != null)
            {
                string strEvent = eventArgs.InValue as string;
                if (strEvent != null)
                {
                    if (strEvent != this.selectedFontSize)
                    {
                        this.selectedFontSize = strEvent;
                        this._packageIntegration.SetFontSize(this.selectedFontSize);
                    }
                }
            }
            if (eventArgs.OutValue != System.IntPtr.Zero)
            {
                this.selectedFontSize = _packageIntegration.GetFontSize();
                Marshal.GetNativeVariantForObject(this.selectedFontSize, eventArgs.OutValue);
            }
        }

        // Shares the font-tools flag, so the size and name combos are always enabled or disabled
        // together once a designer is active.
        private void OnSizeComboQueryStatus(object sender, EventArgs e)
        {
            OleMenuCommand command = (OleMenuCommand)sender;

            if (_packageIntegration == null)
                return;

            command.Enabled = _packageIntegration.GetFontToolsEnabled();
        }

        // Supplies the list of selectable sizes from the designer in the same array-to-VARIANT way
        // as the font name list.
        private void OnSizeComboFill(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            string[] earg = _packageIntegration.GetFontSizes();
            if (earg != null)
            {
                Marshal.GetNativeVariantForObject(earg, eventArgs.OutValue);
            }
        }

        // Same get/set protocol as the other combos; the chosen entry is forwarded through
        // SetStyleSheet and the displayed value read back through GetStyleSheet.
        private void OnStyleCombo(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            if (eventArgs.InValue != null)
            {
                string style = eventArgs.InValue as string;
                if (style != null)
                {
                    if (style != this.selectedStyle)
                    {
                        this.selectedStyle = style;
                        this._packageIntegration.SetStyleSheet(this.selectedStyle);
                    }
                }
            }
            if (eventArgs.OutValue != System.IntPtr.Zero)
            {
                this.selectedStyle = _packageIntegration.GetStyleSheet();
                Marshal.GetNativeVariantForObject(this.selectedStyle, eventArgs.OutValue);
            }
        }

        // Enabled from the designer's style-class flag rather than the font-tools flag.
        private void OnStyleComboQueryStatus(object sender, EventArgs e)
        {
            OleMenuCommand command = (OleMenuCommand)sender;

            if (_packageIntegration == null)
                return;

            command.Enabled = _packageIntegration.GetStyleClassNameEnabled();
        }

        // Supplies the style names offered by the designer as the drop-down list.
        private void OnStyleComboFill(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            string[] list = _packageIntegration.GetStyleSheets();
            if (list != null)
            {
                Marshal.GetNativeVariantForObject(list, eventArgs.OutValue);
            }
        }

        // Supplies the designer's zoom levels as the drop-down list, using the same
        // array-to-VARIANT marshalling.
        private void OnZoomComboFill(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            string[] list = _packageIntegration.GetZoomLevels();
            if (list != null)
            {
                Marshal.GetNativeVariantForObject(list, eventArgs.OutValue);
            }
        }

        // Same get/set protocol as the other combos; the zoom level stays a string here and is
        // interpreted only by the integration service.
        private void OnZoomCombo(object sender, EventArgs e)
        {
            OleMenuCmdEventArgs eventArgs = e as OleMenuCmdEventArgs;
            if (eventArgs == null)
                return;

            if (_packageIntegration == null)
                return;

            if (eventArgs.InValue != null)
            {
                string zoomLevel = eventArgs.InValue as string;
                if (zoomLevel != null)
                {
                    if (zoomLevel != this.selectedZoomLevel)
                    {
                        this.selectedZoomLevel = zoomLevel;
                        this._packageIntegration.SetZoomLevel(this.selectedZoomLevel);
                    }
                }

            }
            if (eventArgs.OutValue != System.IntPtr.Zero)
            {
                this.selectedZoomLevel = _packageIntegration.GetZoomLevel();
                Marshal.GetNativeVariantForObject(this.selectedZoomLevel, eventArgs.OutValue);
            }
        }
        // Enabled from the designer's zoom-tools flag; left unchanged while no designer is active.
        private void OnZoomComboBeforeQueryStatus(object sender, EventArgs e)
        {
            OleMenuCommand command = (OleMenuCommand)sender;

            if (_packageIntegration == null)
                return;

            command.Enabled = _packageIntegration.GetZoomToolsEnabled();
        }


        // Creates the explorer pane only when the shell's UI service exists and already has a
        // dialog owner window; otherwise it returns and the pane is created later by
        // OnShowToolWindow.
        private void CreateReportExplorerTool()
        {
            try
            {
                IVsUIShell shell = GetService(typeof(SVsUIShell)) as IVsUIShell;
                if (shell == null)
                    return;

                IntPtr hwnd = IntPtr.Zero;
                shell.GetDialogOwnerHwnd(out hwnd);
                if (hwnd == IntPtr.Zero)
                {
                    return;
                }

                // Any exception from the lookup or creation is swallowed, leaving the pane null
                // just as the early returns do.
                this._reportExplorerWindowPane = (ReportExplorerWindowPane)this.CreateToolWindow(typeof(ReportExplorerWindowPane), 0);
            }
            catch (Exception)
            {
            }
        }
        #endregion
        #region IVsDebuggerEvents Members

        // Maps the shell's debugger mode to the designer's DebugMode; values other than the three
        // handled keep the Design default.
        int IVsDebuggerEvents.OnModeChange(DBGMODE dbgmodeNew)
        {
            DebugMode mode = DebugMode.Design;
            switch(dbgmodeNew)
            {
                case DBGMODE.DBGMODE_Design:
                    mode = DebugMode.Design;
                    break;
                case DBGMODE.DBGMODE_Run:
                    mode = DebugMode.Run;
                    break;
                case DBGMODE.DBGMODE_Break:
                    mode = DebugMode.Break;
                    break;
            }

            // Every tracked host is notified, not only the active one, so inactive designers also
            // know whether a debug session is running.
            foreach (IDesignerHost host in this.designerHost.Keys)
            {
                IVsPackageIntegration srv = host.GetService(typeof(IVsPackageIntegration)) as IVsPackageIntegration;
                if (srv != null)
                    srv.OnDebugModeChanged(mode);
            }            

            // The explorer accepts input only in Design mode; in Run or Break it is disabled.
            if (this.ReportExplorer != null)
            {
                this.ReportExplorer.Enabled = (mode == DebugMode.Design);
            }

            return 0;
        }

        #endregion
        #region IVsUpdateSolutionEvents Members

        // Only UpdateSolution_Begin does any work; the other update events return 0 without
        // touching their arguments.
        int IVsUpdateSolutionEvents.OnActiveProjectCfgChange(IVsHierarchy pIVsHierarchy)
        {
            return 0;
        }

        // Tells each tracked host's integration service that a build is starting; pfCancelUpdate
        // is left unchanged, so the build always proceeds.
        int IVsUpdateSolutionEvents.UpdateSolution_Begin(ref int pfCancelUpdate)
        {
            foreach (IDesignerHost host in this.designerHost.Keys)
            {
                IVsPackageIntegration srv = host.GetService(typeof(IVsPackageIntegration)) as IVsPackageIntegration;
                if (srv != null)
                    srv.OnSolutionBuilding();
            }
            return 0;
        }

        int IVsUpdateSolutionEvents.UpdateSolution_Cancel()
        {
            return 0;
        }

        int IVsUpdateSolutionEvents.UpdateSolution_Done(int fSucceeded, int fModified, int fCancelCommand)
        {
            return 0;
        }

        int IVsUpdateSolutionEvents.UpdateSolution_StartUpdate(ref int pfCancelUpdate)
        {
            return 0;
        }

        #endregion

        #region host event handler

        // Makes the activated host's root the active component, picks up that host's integration
        // service for the combos, subscribes to debugger and build events, then shows the root in
        // the explorer.
        private void host_Activated(object sender, EventArgs e)
        {
            IDesignerHost host = sender as IDesignerHost;
            if (host == null)
                return;

            IComponent rootComponent = host.RootComponent;
            if (rootComponent == null)
                return;

            this.ActiveComponent = rootComponent;

            this._packageIntegration = host.GetService(typeof(IVsPackageIntegration)) as IVsPackageIntegration;

            IVsDebugger debugger = this.GetService(typeof(IVsDebugger)) as IVsDebugger;
            if (debugger != null)
            {
                // The cookie is stored so host_Deactivated can unsubscribe this same registration.
                debugger.AdviseDebuggerEvents(this, out _debuggerEventsCookie);

                // A one-element array is what GetMode fills; querying the mode at once brings
                // hosts and explorer to the current state, e.g. activating a designer while the
                // debugger is in Run disables the explorer immediately.
                DBGMODE[] modes = new DBGMODE[1];
                try
                {
                    // If GetMode fails the exception is swallowed and modes[0] keeps its default
                    // value, which OnModeChange then maps like any other.
                    ErrorHandler.ThrowOnFailure(debugger.GetMode(modes));
                }
                catch (Exception)
                {

                }
                ((IVsDebuggerEvents)this).OnModeChange(modes[0]);
            }

            // Subscribes to solution build events so UpdateSolution_Begin can notify the hosts.
            IVsSolutionBuildManager buildManager = this.GetService(typeof(IVsSolutionBuildManager)) as IVsSolutionBuildManager;
            if (buildManager != null)
            {
                buildManager.AdviseUpdateSolutionEvents(this, out _solutionEventsCookie);
            }

            if (this.ReportExplorer == null)
                return;

            this.ReportExplorer.Report = rootComponent as ActiveReport;
        }        

        // Drops the integration service and both event subscriptions, then decides whether the
        // explorer must be cleared.
        private void host_Deactivated(object sender, EventArgs e)
        {
            IDesignerHost host = sender as IDesignerHost;
            if (host == null)
                return;

            IComponent rootComponent = host.RootComponent;
            if (rootComponent == null)
                return;

            _packageIntegration = null;            
            
            IVsDebugger debugger = this.GetService(typeof(IVsDebugger)) as IVsDebugger;
            if (debugger != null)
            {
                debugger.UnadviseDebuggerEvents(this._debuggerEventsCookie);
            }
            
            IVsSolutionBuildManager buildManager = this.GetService(typeof(IVsSolutionBuildManager)) as IVsSolutionBuildManager;
            if (buildManager != null)
            {
                buildManager.UnadviseUpdateSolutionEvents(this._solutionEventsCookie);
            }

            if (this.ReportExplorer == null)
                return;

            // If the explorer shows some other report, it is kept only while at least one tracked
            // designer's default view is still visible; otherwise both the explorer and the active
            // component are cleared.
            ActiveReport report = rootComponent as ActiveReport;
            if (this.ReportExplorer.Report != report)
            {
                bool visible = false;
                foreach (IDesignerHost h in this.designerHost.Keys)
                {
                    IRootDesigner root = h.GetDesigner(h.RootComponent) as IRootDesigner;
                    if (root != null)
                    {
                        // Only a view that is a Control can be checked for visibility; other view
                        // types never count as visible.
                        Control ctrl = root.GetView(ViewTechnology.Default) as Control;
                        if (ctrl != null && ctrl.Visible)
                        {
                            visible = true;
                            break;
                        }
                    }
                }
                if (!visible)
                {
                    this.ReportExplorer.Report = null;
                    this.ActiveComponent = null;
                }
                return;
            }

            // The explorer showed this host's report, so it is cleared along with the active
            // component.
            this.ReportExplorer.Report = null;
            this.ActiveComponent = null;
        }

        #region IDesignerEventService Members
        // Called when a host finishes loading; it makes the root active and shows it in the
        // explorer, but unlike activation it fetches no integration service and subscribes to no
        // events.
        private void host_LoadComplete(object sender, EventArgs e)
        {
            IDesignerHost host = sender as IDesignerHost;
            if (host == null)
                return;

            IComponent rootComponent = host.RootComponent;
            if (rootComponent == null)
                return;

            this.ActiveComponent = rootComponent;

            if (this.ReportExplorer == null)
                return;

            this.ReportExplorer.Report = rootComponent as ActiveReport;
        }

        #endregion
        #endregion
        #region IPackageService Members

        // Ignores null and already tracked hosts, so a host's events are never hooked twice; the
        // newly added host's root becomes the current report.
        void IPackageService.AddHost(IDesignerHost host)
        {
            if (host == null)
                return;

            if (this.designerHost.Contains(host))
                return;

            host.Activated += new EventHandler(host_Activated);
            host.Deactivated += new EventHandler(host_Deactivated);
            host.LoadComplete += new EventHandler(host_LoadComplete);
            // The root is stored with the host so RemoveHost can still identify the report if the
            // host no longer exposes it.
            this.designerHost.Add(host, host.RootComponent);

            this.Report = host.RootComponent as ActiveReport;
        }

        // Unhooks the three host events, stops tracking the host, and clears the explorer only
        // when it is showing this host's report.
        void IPackageService.RemoveHost(IDesignerHost host)
        {
            if (host == null)
                return;

            if (!this.designerHost.Contains(host))
                return;

            // Removing with new delegate instances works because delegates compare equal when they
            // have the same target and method.
            host.Activated -= new EventHandler(host_Activated);
            host.Deactivated -= new EventHandler(host_Deactivated);
            host.LoadComplete -= new EventHandler(host_LoadComplete);

            // Prefers the host's current root; when that is not a report, the root recorded in
            // AddHost is used instead.
            ActiveReport safeReport = host.RootComponent as ActiveReport;
            if (safeReport == null)
            {
                safeReport = designerHost[host] as ActiveReport;
            }
            
            this.designerHost.Remove(host);

            if (this.ReportExplorer == null)
                return;

            if (this.ReportExplorer.Report != safeReport)
                return;

            this.ReportExplorer.Report = null;
            this.ActiveComponent = null;            
        }

        // Asks the shell to re-query command status, which in turn runs the combos'
        // BeforeQueryStatus handlers; 1 requests an immediate update and 0 a deferred one.
        void IPackageService.UpdateCommandUI(bool immediateUpdate)
        {
            IVsUIShell shell = GetService(typeof(SVsUIShell)) as IVsUIShell;
            if (shell != null)
            {
                shell.UpdateCommandUI(immediateUpdate ? 1 : 0);
            }
        }

        // Adds the assembly defining the given type to the project containing the host's project
        // item, then adds each assembly it references whose simple name is not yet among the
        // project's references.
        void IPackageService.AddReference(IDesignerHost host, Type type)
        {
                         
            System.Reflection.Assembly reference = type.Assembly;
            if (reference == null)
                return;

            EnvDTE.ProjectItem item = host.GetService(typeof(EnvDTE.ProjectItem)) as ProjectItem;
            if (item == null)
                return;

            if (item.ContainingProject == null)
                return;

            VSLangProj.VSProject project = item.ContainingProject.Object as VSLangProj.VSProject;            
            if (project == null)
                return;

            // Read before the project is touched, so the dependency list reflects the given
            // assembly itself.
            var refAssemblies = reference.GetReferencedAssemblies();
            try
            {
                // Assemblies in the GAC are added by full name first, falling back to their file
                // path; others are added by path; any failure here is swallowed and the dependency
                // pass still runs.
                if (reference.GlobalAssemblyCache)
                {
                    try
                    {
                        project.References.Add(reference.FullName);
                    }
                    catch
                    {
                        project.References.Add(reference.Location);
                    }
                }
                else
                {
                    project.References.Add(reference.Location);
                }
            }
            catch
            {
            }

            ArrayList missing = new ArrayList();

            bool found = false;
            // Matching is by simple name against each reference's Name, using a case-sensitive
            // string comparison.
            foreach (System.Reflection.AssemblyName name in refAssemblies)
            {
                found = false;
                foreach (VSLangProj.Reference r in project.References)
                {
                    if (name.Name.CompareTo(r.Name) == 0)
                    {
                        found = true;
                        break;
                    }
                }
                if (!found)
                {
                    missing.Add(name);
                }
            }
            foreach (System.Reflection.AssemblyName name in missing)
            {
                Assembly assembly;
                try
                {
                    // Dependencies that cannot be loaded are skipped without being added.
                    assembly = System.Reflection.Assembly.Load(name);
                }
                catch
                {
                    continue;
                }
                try
                {
                    // Adds by full name, falling back to the file path; if the fallback also
                    // throws, the exception leaves this method.
                    project.References.Add(assembly.FullName);
                }
                catch
                {
                    project.References.Add(assembly.Location);
                }
            }
        }

        // Works on the first project in the active solution selection rather than on the host's
        // own project, and adds assemblyName only when no reference named name is present.
        void IPackageService.AddReference(IDesignerHost host, string name, string assemblyName)
        {
            DTE dte = host.GetService(typeof(DTE)) as DTE;
            if (dte != null)
            {
                Array projects = dte.ActiveSolutionProjects as Array;
                if (projects != null)
                {
                    EnvDTE.Project project = projects.GetValue(0) as EnvDTE.Project;
                    if (project != null)
                    {
                        VSLangProj.VSProject vsProject = project.Object as VSLangProj.VSProject;

                        bool found = false;

                        if (vsProject != null)
                        {
                            VSLangProj.References references = vsProject.References;
                            foreach (VSLangProj.Reference r in references)
                            {
                                if (r.Name.CompareTo(name) == 0)
                                {
                                    found = true;
                                    break;
                                }
                            }
                            if (!found)
                            {
                                // If the product's registry key exists, the reference path is
                                // InstallPath joined to assemblyName with the directory separator,
                                // e.g. "D:\Tools" and "Lib.dll" give "D:\Tools\Lib.dll"; if
                                // InstallPath is empty, nothing is added.
                                Microsoft.Win32.RegistryKey rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\GrapeCity\ActiveReports 6");
                                if (rk != null)
                                {
                                    string installPath = rk.GetValue("InstallPath") as string;
                                    rk.Close();
                                    if (installPath != null && installPath.Length > 0)
                                    {
                                        vsProject.References.Add(installPath + System.IO.Path.DirectorySeparatorChar + assemblyName);
                                    }
                                }
                                else
                                {
                                    // Without the registry key the bare assembly name is added and
                                    // the project system resolves it.
                                    vsProject.References.Add(assemblyName);
                                }
                            }
                        }
                    }
                }
            }
        }

        // Makes sure the first active project's web.config lists the named assembly under
        // system.web/compilation/assemblies, creating web.config from an item template when the
        // project has none.
        void IPackageService.AddWebReference(IDesignerHost host, string name, string assemblyName)
        {
            DTE dte = host.GetService(typeof(DTE)) as DTE;
            if (dte != null)
            {
                Array projects = dte.ActiveSolutionProjects as Array;
                if (projects != null)
                {
                    EnvDTE.Project project = projects.GetValue(0) as EnvDTE.Project;
                    if (project != null)
                    {
                        EnvDTE.ProjectItem webConfig = DTEHelper.GetProjectItem(project.ProjectItems, @"web.config");
                        if (webConfig == null)
                        {
                            //create the web.config
                            Microsoft.Win32.RegistryKey rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\VisualStudio\8.0");
                            if (rk == null)
                            {
                                rk = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(@"SOFTWARE\Microsoft\VisualStudio\9.0");
                            }
                            if (rk != null)
                            {
                                string install = rk.GetValue("InstallDir") as string;
                                rk.Close();
                                string templateFileName = string.Empty;
                                // The template path depends on project language and the current
                                // culture's LCID, e.g. a C# project under LCID 1033 uses
                                // ItemTemplatesCache\Web\CSharp\1033\WebConfig.zip\WebConfig.vstemplate;
                                // any other language throws.
                                switch (project.CodeModel.Language)
                                {
                                    case CodeModelLanguageConstants.vsCMLanguageCSharp:
                                        //Look in \ItemTemplatesCache\Web\CSharp\<lcid>\WebConfig.zip
                                        templateFileName = install + @"ItemTemplatesCache\Web\CSharp\" + CultureInfo.CurrentCulture.LCID.ToString() + @"\WebConfig.zip\WebConfig.vstemplate";
                                        break;
                                    case CodeModelLanguageConstants.vsCMLanguageVB:
                                        //Look in \ItemTemplatesCache\Web\VisualBasic\<lcid>\WebConfig.zip
                                        templateFileName = install + @"ItemTemplatesCache\Web\VisualBasic\" + CultureInfo.CurrentCulture.LCID.ToString() + @"\WebConfig.zip\WebConfig.vstemplate";
                                        break;
                                    default:
                                        throw new ApplicationException("Language currently not supported.");
                                }
                                webConfig = project.ProjectItems.AddFromTemplate(templateFileName, "web.config");
                            }
                        }
                        string webConfigFileName = string.Empty;
                        string version = string.Empty;
                        if (webConfig != null)
                        {
                            // The version written to web.config is that of the named assembly if
                            // it can be loaded by partial name, else the version of this executing
                            // assembly.
                            webConfigFileName = webConfig.get_FileNames(0);
                            Assembly referencedAssemmbly = System.Reflection.Assembly.LoadWithPartialName(name);
                            if (referencedAssemmbly != null)
                            {
                                version = referencedAssemmbly.GetName().Version.ToString();
                            }
                            else
                            {
                                version = Assembly.GetExecutingAssembly().GetName().Version.ToString();
                            }
                        }
                        // Both values are set together, so this throws exactly when no web.config
                        // could be found or created.
                        if (webConfigFileName == string.Empty && version == string.Empty)
                        {
                            throw new ApplicationException("Couldn't find or create the web.config file.");
                        }
                        bool changed = false;
                        XmlDocument doc = new XmlDocument();
                        // With no resolver, external entities and DTDs referenced by the file are
                        // not fetched while loading.
                        doc.XmlResolver = null;
                        doc.Load(webConfigFileName);
                        XmlNamespaceManager nsmgr = null;
                        bool hasNamespace = false;
                        string defaultNamespace = doc.DocumentElement.NamespaceURI;
                        // A root element with a default namespace requires a bound prefix in
                        // XPath, so "bs" is mapped to it and used in every query below.
                        if (defaultNamespace != string.Empty)
                        {
                            hasNamespace = true;
                            nsmgr = new XmlNamespaceManager(doc.NameTable);
                            nsmgr.AddNamespace("bs", defaultNamespace);
                        }
                        XmlNode node = null;
                        if (hasNamespace)
                        {
                            node = doc.SelectSingleNode("//bs:system.web/bs:compilation/bs:assemblies", nsmgr);
                        }
                        else
                        {
                            node = doc.SelectSingleNode("//system.web/compilation/assemblies");
                        }
                        if (node != null)
                        {
                            bool found = false;
                            XmlNodeList nodeList = node.ChildNodes;
                            foreach (XmlNode childNode in nodeList)
                            {
                                if (childNode is XmlComment)
                                    continue;
                                XmlNode namedItem = childNode.Attributes.GetNamedItem("assembly");
                                if (namedItem != null && namedItem.Value.StartsWith(string.Format("{0},", name)))
                                {
                                    found = true;
                                    string neededValue = string.Format("{0},Version={1},Culture=neutral,PublicKeyToken=CC4967777C49A3FF", name, version);
                                    if (namedItem.Value != neededValue)
                                    {
                                        namedItem.Value = neededValue;
                                        changed = true;
                                    }
                                }
                            }
                            // No matching entry: a new add element is appended in the document's
                            // namespace, with an unqualified assembly attribute.
                            if (!found)
                            {
                                changed = true;
                                XmlElement addElement = doc.CreateElement(string.Empty, "add", defaultNamespace);
                                node.AppendChild(addElement);
                                XmlAttribute attrib = doc.CreateAttribute(string.Empty, "assembly", string.Empty);
                                attrib.Value = string.Format("{0},Version={1},Culture=neutral,PublicKeyToken=CC4967777C49A3FF", name, version);
                                addElement.Attributes.Append(attrib);
                            }
                        }
                        else
                        {
                            // No assemblies element yet: one is created under compilation with a
                            // single add entry; if compilation itself is absent the file is left
                            // unchanged.
                            XmlNode n;
                            if (hasNamespace)
                            {
                                n = doc.SelectSingleNode("//bs:system.web/bs:compilation", nsmgr);
                            }
                            else
                            {
                                n = doc.SelectSingleNode("//system.web/compilation");
                            }

                            if (n != null)
                            {
                                XmlElement assemblies = doc.CreateElement(string.Empty, "assemblies", defaultNamespace);
                                n.AppendChild(assemblies);
                                changed = true;
                                XmlElement addElement = doc.CreateElement(string.Empty, "add", defaultNamespace);
                                assemblies.AppendChild(addElement);
                                XmlAttribute attrib = doc.CreateAttribute(string.Empty, "assembly", string.Empty);
                                attrib.Value = string.Format("{0},Version={1},Culture=neutral,PublicKeyToken=CC4967777C49A3FF", name, version);
                                addElement.Attributes.Append(attrib);
                            }
                        }
                        // The file is written only when an entry was added or rewritten, so an
                        // up-to-date web.config is not touched.
                        if (changed)
                        {
                            doc.Save(webConfigFileName);
                        }
                    }
                }
            }
        }

        // Saves every open document, then builds the active configuration unless a build is
        // already running; Build(true) waits for the build to finish.
        void IPackageService.BuildProject()
        {
            DTE dte = this.GetService(typeof(DTE)) as DTE;
            if (dte != null)
            {
                dte.Documents.SaveAll();
                SolutionBuild sbuild = dte.Solution.SolutionBuild;

                if (sbuild != null)
                {
                    if (sbuild.BuildState != vsBuildState.vsBuildStateInProgress)
                    {
                        sbuild.ActiveConfiguration.Activate();
                        sbuild.Build(true);
                    }
                }
            }
        }

        bool IPackageService.IsWebProject(IDesignerHost host)
        {
            return ProjectHelper.IsWebProject((IServiceProvider)host);
        }

        // Gives the IDE's version string from the automation object, or an empty string when that
        // object is unavailable.
        string IPackageService.Version
        {
            get
            {
                DTE dte = this.GetService(typeof(DTE)) as DTE;
                if (dte == null)
                    return string.Empty;

                return dte.Version;
            }
        }

        // Writes each string in errors followed by CRLF to the Output window's active pane in one
        // call; every failure, including a non-string element, is swallowed.
        void IPackageService.OutputWindow(ArrayList errors)
        {
            try
            {
                DTE dte = this.GetService(typeof(DTE)) as DTE;
                if (dte == null)
                    return;

                EnvDTE.OutputWindowPane pane = null;
                EnvDTE.Window wnd = dte.Windows.Item(EnvDTE.Constants.vsWindowKindOutput);
                if (wnd != null)
                {
                    EnvDTE.OutputWindow window = wnd.Object as EnvDTE.OutputWindow;
                    if (window != null)
                    {
                        pane = window.ActivePane;
                        if (pane != null)
                        {
                            System.Text.StringBuilder text = new System.Text.StringBuilder();
                            foreach (string e in errors)
                            {
                                text.Append(e + "\r\n");
                            }
                            pane.OutputString(text.ToString());
                        }
                    }
                }
            }
            catch
            {
            }
        }

        // Runs a named IDE command with no arguments; a missing automation object or a failing
        // command is ignored.
        void IPackageService.ExecuteCommand(string command)
        {
            try
            {
                DTE dte = this.GetService(typeof(DTE)) as DTE;
                if (dte == null)
                    return;

                dte.ExecuteCommand(command, string.Empty);
            }
            catch
            {
            }
        }

        // Resolves the designer host through the active component's site and replaces the active
        // component with that host's current root, so the explorer shows the live report even if
        // the root object has been replaced.
        void IPackageService.RefreshExplorer()
        {
            if (this.activeComponent == null)
                return;
            if (this.activeComponent.Site == null)
                return;
            if (this.ReportExplorer == null)
                return;
            
            IDesignerHost host = this.activeComponent.Site.GetService(typeof(IDesignerHost)) as IDesignerHost;
            if (host == null)
                return;
            
            this.activeComponent = host.RootComponent as ActiveReport;
            this.ReportExplorer.Report = this.Report;
        }

        // Copies the designer's selected components into the explorer pane's selection container
        // and notifies ITrackSelection, so the Properties window shows what is selected; it does
        // nothing until the pane exists.
        void IPackageService.OnExplorerSelectionChanged()
        {
            if ((this.activeComponent != null) && (this.activeComponent.Site != null))
            {
                ISelectionService service = this.activeComponent.Site.GetService(typeof(ISelectionService)) as ISelectionService;
                if (service != null && this._reportExplorerWindowPane != null)
                {
                    this._reportExplorerWindowPane.SelectionContainer.SelectedObjects = service.GetSelectedComponents();
                    this._reportExplorerWindowPane.TrackSelection.OnSelectChange(this._reportExplorerWindowPane.SelectionContainer);
                }
            }
        }

        #endregion
    }
}
