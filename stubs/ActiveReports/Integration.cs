// Stand-in for the ActiveReports designer's Visual Studio integration contracts: the package service the
// designer calls back into, the designer service the package drives, and their event and mode types.
using System;
using System.Collections;
using System.ComponentModel.Design;

namespace DataDynamics.ActiveReports.Design
{
    public enum DebugMode { Design, Run, Break }

    /// <summary>Offered by the Visual Studio package to every designer.</summary>
    public interface IPackageService
    {
        void AddHost(IDesignerHost host);
        void RemoveHost(IDesignerHost host);
        void UpdateCommandUI(bool immediateUpdate);
        void AddReference(IDesignerHost host, Type type);
        void AddReference(IDesignerHost host, string name, string assemblyName);
        void AddWebReference(IDesignerHost host, string name, string assemblyName);
        void BuildProject();
        bool IsWebProject(IDesignerHost host);
        string Version { get; }
        void OutputWindow(ArrayList errors);
        void ExecuteCommand(string command);
        void RefreshExplorer();
        void OnExplorerSelectionChanged();
    }

    /// <summary>Served by a designer's host: the toolbar combos and the IDE's state.</summary>
    public interface IVsPackageIntegration
    {
        string[] GetFontNames();
        string GetFontName();
        void SetFontName(string fontName);
        string[] GetFontSizes();
        string GetFontSize();
        void SetFontSize(string fontSize);
        bool GetFontToolsEnabled();
        string[] GetStyleSheets();
        string GetStyleSheet();
        void SetStyleSheet(string style);
        bool GetStyleClassNameEnabled();
        string[] GetZoomLevels();
        string GetZoomLevel();
        void SetZoomLevel(string zoomLevel);
        bool GetZoomToolsEnabled();
        void OnDebugModeChanged(DebugMode mode);
        void OnSolutionBuilding();
        uint QueryOleStatus(CommandID command);
    }

    public delegate void SelectionChangedEventHandler();
    public delegate void StatusChangedEventHandler(object sender, EventArgs e);
    public delegate void LayoutChangedEventHandler(object sender, Integration.LayoutChangedArgs e);
    public delegate void ScriptChangedEventHandler(object sender, Integration.ScripEditorEventArgs e);
}

namespace DataDynamics.ActiveReports.Design.Integration
{
    /// <summary>What changed in the layout: the component and the value's name (null when added or removed).</summary>
    public class LayoutChangedArgs : EventArgs
    {
        public LayoutChangedArgs(string componentName, string memberName) { ComponentName = componentName; MemberName = memberName; }
        public string ComponentName { get; private set; }
        public string MemberName { get; private set; }
    }

    public class ScripEditorEventArgs : EventArgs
    {
        public ScripEditorEventArgs(string script) { Script = script; }
        public string Script { get; private set; }
    }
}
