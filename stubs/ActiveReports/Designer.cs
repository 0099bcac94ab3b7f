// Stand-in for the ActiveReports report designer control (DataDynamics.ActiveReports.Design.Designer):
// keeps the report's layout XML, a component per named layout element in its host, the selection,
// undo/redo of layout changes, and serves the Visual Studio integration service on its host.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing;
using System.Drawing.Design;
using System.IO;
using System.Text;
using System.Windows.Forms;
using System.Xml;

namespace DataDynamics.ActiveReports.Design
{
    public enum DesignerAction { Undo, Redo, ActiveCodeView, ActiveWYSIWYGView }

    public class UndoManager
    {
        internal readonly List<KeyValuePair<string, string>> Undos = new List<KeyValuePair<string, string>>();
        internal readonly List<KeyValuePair<string, string>> Redos = new List<KeyValuePair<string, string>>();
        public int UndoCount { get { return Undos.Count; } }
        public int RedoCount { get { return Redos.Count; } }
        /// <summary>0 is the oldest entry.</summary>
        public string UndoDescription(int index) { return Undos[index].Key; }
        public string RedoDescription(int index) { return Redos[index].Key; }
        public void Clear() { Undos.Clear(); Redos.Clear(); }
    }

    /// <summary>
    /// This stub draws no report surface and no controls; the ActiveReports designer shows the
    /// report layout for visual editing, while here the layout exists only as XML and as host
    /// components.
    /// </summary>
    public class Designer : UserControl, IVsPackageIntegration
    {
        static readonly string[] FontSizes = { "8", "9", "10", "11", "12", "14", "16", "18", "20", "24", "28", "36", "48", "72" };
        static readonly string[] ZoomLevels = { "50%", "75%", "100%", "150%", "200%" };
        readonly DesignerHost host;
        readonly MenuCommandService menu;
        readonly MenuCommand undoCommand, redoCommand;
        readonly IPackageService packageService;
        readonly UndoManager undoManager = new UndoManager();
        readonly ArrayList selection = new ArrayList();
        XmlDocument layout;
        bool rebuilding, codeView, designMode = true;
        string fontName = "Arial", fontSize = "10", style = "Normal", zoom = "100%";

        public Designer() : this(null)
        {
        }

        public Designer(IServiceProvider serviceProvider)
        {
            host = new DesignerHost(serviceProvider);
            host.AddService(typeof(IVsPackageIntegration), this);
            menu = new MenuCommandService(host);
            host.AddService(typeof(IMenuCommandService), menu);
            undoCommand = new MenuCommand(delegate { ExecuteAction(DesignerAction.Undo); }, StandardCommands.Undo);
            redoCommand = new MenuCommand(delegate { ExecuteAction(DesignerAction.Redo); }, StandardCommands.Redo);
            menu.AddCommand(undoCommand);
            menu.AddCommand(redoCommand);
            host.ComponentAdded += delegate(object s, ComponentEventArgs e) { OnLayoutEdit(e.Component, null, null, "Add " + e.Component.Site.Name); };
            host.ComponentRemoving += delegate(object s, ComponentEventArgs e) { OnLayoutEdit(e.Component, null, null, "Delete " + e.Component.Site.Name); };
            host.ComponentChanged += delegate(object s, ComponentChangedEventArgs e)
            {
                IComponent c = e.Component as IComponent;
                if (c != null && c.Site != null && e.Member != null)
                    OnLayoutEdit(c, e.Member.Name, e.NewValue, "Change " + c.Site.Name + "." + e.Member.Name);
            };
            UpdateUndoCommands();
            packageService = serviceProvider as IPackageService;
            if (packageService == null && serviceProvider != null)
                packageService = serviceProvider.GetService(typeof(IPackageService)) as IPackageService;
            if (packageService != null) packageService.AddHost(host);
        }

        public event SelectionChangedEventHandler SelectionChanged;
        public event StatusChangedEventHandler StatusChanged;
        public event LayoutChangedEventHandler LayoutChanged;
        public event ScriptChangedEventHandler ScriptChanged;

        public IDesignerHost DesignerHost { get { return host; } }
        public UndoManager UndoManager { get { return undoManager; } }
        public IToolboxService Toolbox { get; set; }
        public ICollection Components { get { return host.Components; } }
        public ICollection Selection { get { return selection; } }

        /// <summary>Reads the report's layout XML and puts its components in the host.</summary>
        public void LoadReport(Stream stream)
        {
            XmlDocument doc = new XmlDocument();
            doc.XmlResolver = null;
            doc.Load(stream);
            layout = doc;
            Rebuild();
            host.EndLoad(null, true, null);
        }

        /// <summary>Writes the layout XML as it now stands.</summary>
        public void SaveReport(Stream stream)
        {
            if (layout == null) return;
            StreamWriter writer = new StreamWriter(stream, new UTF8Encoding(true), 1024, true);
            layout.Save(writer);
            writer.Flush();
        }

        public bool QueryActionEnabled(DesignerAction action)
        {
            switch (action)
            {
                case DesignerAction.Undo: return designMode && undoManager.UndoCount > 0;
                case DesignerAction.Redo: return designMode && undoManager.RedoCount > 0;
                default: return true;
            }
        }

        public void ExecuteAction(DesignerAction action)
        {
            switch (action)
            {
                case DesignerAction.ActiveCodeView: codeView = true; break;
                case DesignerAction.ActiveWYSIWYGView: codeView = false; break;
                case DesignerAction.Undo:
                case DesignerAction.Redo:
                    if (!QueryActionEnabled(action)) return;
                    List<KeyValuePair<string, string>> from = action == DesignerAction.Undo ? undoManager.Undos : undoManager.Redos;
                    List<KeyValuePair<string, string>> to = action == DesignerAction.Undo ? undoManager.Redos : undoManager.Undos;
                    KeyValuePair<string, string> entry = from[from.Count - 1];
                    from.RemoveAt(from.Count - 1);
                    to.Add(new KeyValuePair<string, string>(entry.Key, layout.OuterXml));
                    layout.LoadXml(entry.Value);
                    Rebuild();
                    UpdateUndoCommands();
                    RaiseLayoutChanged(null, null);
                    break;
            }
            if (StatusChanged != null) StatusChanged(this, EventArgs.Empty);
        }

        protected override void OnEnter(EventArgs e) { base.OnEnter(e); host.Activate(); }
        protected override void OnLeave(EventArgs e) { base.OnLeave(e); host.Deactivate(); }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                if (packageService != null) packageService.RemoveHost(host);
                rebuilding = true;
                host.Dispose();
            }
            base.Dispose(disposing);
        }

        void Rebuild()
        {
            rebuilding = true;
            try
            {
                selection.Clear();
                foreach (IComponent c in host.Components) host.Remove(c);
                RpxLayout.AddComponents(layout, host, new ArrayList());
            }
            finally { rebuilding = false; }
        }

        XmlElement ElementOf(IComponent component)
        {
            foreach (XmlElement e in RpxLayout.ComponentElements(layout))
                if (e.GetAttribute("Name") == component.Site.Name) return e;
            return null;
        }

        /// <summary>A component added, removed or changed through the host edits the layout XML.</summary>
        void OnLayoutEdit(IComponent component, string member, object value, string description)
        {
            if (rebuilding || layout == null || component == host.RootComponent) return;
            string before = layout.OuterXml;
            XmlElement e = ElementOf(component);
            if (member == null && e == null)
            {
                XmlNode section = layout.DocumentElement.SelectSingleNode("//*[@Type='Detail']") ?? layout.DocumentElement;
                e = layout.CreateElement("Control");
                e.SetAttribute("Type", component.GetType().Name);
                e.SetAttribute("Name", component.Site.Name);
                section.AppendChild(e);
                selection.Clear();
                selection.Add(component);
                if (SelectionChanged != null) SelectionChanged();
            }
            else if (member == null)
            {
                e.ParentNode.RemoveChild(e);
                selection.Remove(component);
            }
            else if (e != null)
                e.SetAttribute(member, Convert.ToString(value, System.Globalization.CultureInfo.InvariantCulture));
            undoManager.Undos.Add(new KeyValuePair<string, string>(description, before));
            undoManager.Redos.Clear();
            UpdateUndoCommands();
            RaiseLayoutChanged(component.Site.Name, member);
        }

        void RaiseLayoutChanged(string componentName, string member)
        {
            if (member == "Script")
            {
                if (ScriptChanged != null) ScriptChanged(this, new Integration.ScripEditorEventArgs(ElementOf((IComponent)host.Sites[componentName].Component).GetAttribute("Script")));
            }
            else if (LayoutChanged != null) LayoutChanged(this, new Integration.LayoutChangedArgs(componentName, member));
        }

        void UpdateUndoCommands()
        {
            undoCommand.Enabled = QueryActionEnabled(DesignerAction.Undo);
            redoCommand.Enabled = QueryActionEnabled(DesignerAction.Redo);
        }

        void SetOnSelection(string member, string value)
        {
            foreach (IComponent c in selection.ToArray())
                host.OnComponentChanged(c, TypeDescriptor.CreateProperty(typeof(Designer), member, typeof(string)), null, value);
        }

        #region IVsPackageIntegration
        public string[] GetFontNames()
        {
            List<string> names = new List<string>();
            foreach (FontFamily f in FontFamily.Families) names.Add(f.Name);
            return names.ToArray();
        }
        public string GetFontName() { return fontName; }
        public void SetFontName(string fontName) { this.fontName = fontName; SetOnSelection("FontName", fontName); }
        public string[] GetFontSizes() { return FontSizes; }
        public string GetFontSize() { return fontSize; }
        public void SetFontSize(string fontSize) { this.fontSize = fontSize; SetOnSelection("FontSize", fontSize); }
        public bool GetFontToolsEnabled() { return designMode && selection.Count > 0; }
        public string[] GetStyleSheets()
        {
            List<string> names = new List<string> { "Normal", "Heading1", "Heading2", "Heading3" };
            if (layout != null)
                foreach (XmlElement s in layout.SelectNodes("//Style[@Name]"))
                    if (!names.Contains(s.GetAttribute("Name"))) names.Add(s.GetAttribute("Name"));
            return names.ToArray();
        }
        public string GetStyleSheet() { return style; }
        public void SetStyleSheet(string style) { this.style = style; SetOnSelection("ClassName", style); }
        public bool GetStyleClassNameEnabled() { return designMode && selection.Count > 0; }
        public string[] GetZoomLevels() { return ZoomLevels; }
        public string GetZoomLevel() { return zoom; }
        /// <summary>
        /// Only stored: nothing here is shown at that scale, whereas the ActiveReports designer
        /// zooms its design surface to the chosen level.
        /// </summary>
        public void SetZoomLevel(string zoomLevel) { zoom = zoomLevel; }
        public bool GetZoomToolsEnabled() { return !codeView; }
        public void OnDebugModeChanged(DebugMode mode) { designMode = mode == DebugMode.Design; Enabled = designMode; UpdateUndoCommands(); }
        /// <summary>Nothing is pending before a build: every edit is handed on (LayoutChanged) as it is made.</summary>
        public void OnSolutionBuilding() { }
        /// <summary>OLECMDF flags: 1 supported, 2 enabled, 4 checked.</summary>
        public uint QueryOleStatus(CommandID command)
        {
            MenuCommand c = menu.FindCommand(command);
            if (c == null) return 0;
            return 1u | (c.Enabled ? 2u : 0u) | (c.Checked ? 4u : 0u);
        }
        #endregion
    }
}
