using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.ComponentModel.Design;
using System.Drawing.Design;
using System.Resources;
using System.Collections;
using System.IO;
using System.Diagnostics;
using System.Data.OleDb;
using System.Data.Odbc;
using System.Data.SqlClient;
using System.Runtime.InteropServices;
using System.Text;
using System.Windows.Forms;
using System.Xml;
using Microsoft.VisualStudio;
using Microsoft.VisualStudio.OLE.Interop;
using Microsoft.VisualStudio.Shell;
using Microsoft.VisualStudio.Shell.Interop;
using Microsoft.VisualStudio.TextManager.Interop;
using IServiceProvider = System.IServiceProvider;
using IOleServiceProvider = Microsoft.VisualStudio.OLE.Interop.IServiceProvider;
using DataDynamics.ActiveReports.Design;
using DataDynamics.ActiveReports.Design.Integration;

namespace DataDynamics.ActiveReports.Package.Editor
{
	/// <summary>
	/// EditorPane is a class that implements the IVsWindowPane interface
	/// and uses the report designer it derives from as its window.  All of the in-place
	/// editing behavior required when implementing an editor is provided by
	/// this class.
	/// </summary>
	[CLSCompliant(false)]
	internal sealed class EditorPane : Design.Designer, IVsWindowPane, IVsTextLinesEvents, IVsDeferredDocView, IVsToolboxUser, IOleCommandTarget
	{
		#region Private Fields

		/// <summary>
		/// The service provider passed in by the Visual Studio shell.  This
		/// can be used to query for additional shell-provided services.
		/// </summary>
		private ServiceProvider vsServiceProvider;
		/// <summary>
		/// A reference to our textLines buffer.  The user can edit it in his
		/// own regular code editor, and we send it to the editor as text.
		/// </summary>
		private IVsTextLines textLines;
		/// <summary>
		/// Used for tracking changes to textLines buffer.
		/// </summary>
		private uint cookie;
		/// <summary>
		/// Tracks the filename in case we have to save the contents to disk.
		/// </summary>
		private string fileName;
		/// <summary>
		/// Used primarily in TextLines_Changed so that we can distinguish
		/// between when we're updating the TextLines vs.  when someone else
		/// is updating TextLines.
		/// </summary>
		private bool updatingOnUserEdit = false;
		/// <summary>
		/// Used to return proper readonly status.  True if we are smart and
		/// have successfully checked out the file.
		/// </summary>
		private bool gettingCheckoutStatus = false;
		/// <summary>
		/// Represents the current tracker selection for this editor.  This is
		/// used to broadcast property window and other window
		/// (OutputWindow/TaskWindow) events.
		/// </summary>
		private ITrackSelection trackSelection;
		/// <summary>
		/// This is the object the EditorPane advertises as its
		/// selection container.
		/// </summary>
		private SelectionContainer selContainer;
		private IContainer components;
		/// <summary>
		/// The IDE provides us with an error task list window (the window
		/// that has tabs for Task List, Output window, Debug window), and
		/// this is how we add errors to this list box.
		/// </summary>
		private static ErrorListProvider errorListProvider;
		#endregion Private Fields

		#region Ctor
		/// <summary>
		/// The EditorPane constructor must not have any parameters, otherwise CreateInstance will fail.
		/// </summary>
		EditorPane()
		{
			PrivateInit(null,null);
			InitializeComponent();
		}

		public EditorPane(string fileName, IVsTextLines textBuffer, ARVsPackage6 package)
			: base(package)
		{
			PrivateInit(fileName,textBuffer);
			InitializeComponent();
		}
		#endregion

		#region Private Properties
		/// <summary>
		/// How to get a reference to the tracker selection that EditorPane
		/// advertises
		/// </summary>
		private ITrackSelection TrackSelection
		{
			get
			{
				if (trackSelection == null)
				{
					trackSelection =
						GetVSService(typeof(STrackSelection)) as
						ITrackSelection;
				}
				return trackSelection;
			}
		}
		#endregion Private Properties

		#region IDispose
		protected override void Dispose(bool disposing)
		{
			if(disposing)
			{
				// This is important to do when closing.  It is critical to ensure
				// that all event handlers get unsubscribed.  If you don't, and the
				// VSPackage drops its reference to this object, you will be leaking
				// memory.
				if (textLines != null)
				{
					AdviseTextLinesEvents(false);

					// You must explicitly set the object to null to avoid further interop
					// calls to this object.
					textLines = null;
				}
				UnregisterErrorTask();
			}
			base.Dispose(disposing);
		}
		#endregion

		#region IVsWindowPane
		int IVsWindowPane.SetSite(IOleServiceProvider psp)
		{
			// This method provides access to the environment's service
			// provider.  EditorPane caches it in a private member so
			// it can be used later as needed.
			vsServiceProvider = new ServiceProvider(psp);

			// If there is no ErrorListProvider, create one using the service provider.
			if (errorListProvider == null)
				errorListProvider = new ErrorListProvider(vsServiceProvider);

			// Initialize ToolBox Service
			InitializeToolBoxService(vsServiceProvider);
			return VSConstants.S_OK;
		}

		int IVsWindowPane.ClosePane()
		{
			// This method is called by the environment when the
			// window pane is to be closed.  This indicates the end
			// of the lifetime of the editor, so we need to clean
			// everything up.
			Dispose(true);
			return VSConstants.S_OK;
		}

		int IVsWindowPane.TranslateAccelerator(MSG[] lpmsg)
		{
			// This method is called to allow the window pane to
			// translate the key strokes before the environment handles
			// the key.  If a window pane does not want to translate
			// a key, it should return S_FALSE.  If the window
			// pane translates the key it should return S_OK.
			return VSConstants.S_FALSE;
		}

		int IVsWindowPane.SaveViewState(IStream pStream)
		{
			// This method is called by the environment to save the view
			// state information for a cloned window pane.  There is no
			// state to be saved.
			return VSConstants.S_OK;
		}

		int IVsWindowPane.LoadViewState(IStream pStream)
		{
			// This method is called to initialize the state of a second
			// or more window pane's for an editor session.  There is no
			// state to be loaded.
			return VSConstants.S_OK;
		}

		int IVsWindowPane.GetDefaultSize(SIZE[] pSize)
		{
			// This is the suggested size if the preview pane is collapsed
			// and the user drags it open.
			if (pSize.Length >= 1)
			{
				pSize[0].cx = Size.Width;
				pSize[0].cy = Size.Height;
			}

			return VSConstants.S_OK;
		}

		int IVsWindowPane.CreatePaneWindow(IntPtr hwndParent, int x, int y, int cx, int cy, out IntPtr hwnd)
		{
			// Provide the editor control with a parent window
			AdviseTextLinesEvents(true);

			int countOfLines;
			textLines.GetLineCount(out countOfLines);

			int lenghtOfLine;
			textLines.GetLengthOfLine(countOfLines - 1, out lenghtOfLine);

			string text;
			textLines.GetLineText(0, 0, countOfLines - 1, lenghtOfLine, out text);

			try
			{
				LoadFromText(text);
			}
			catch (System.Xml.XmlException xmlException)
			{
				ProcessXmlException(xmlException);
			}

			Win32Methods.SetParent(Handle, hwndParent);
			hwnd = Handle;

			Size = new System.Drawing.Size(cx, cy);
			return VSConstants.S_OK;
		}
		#endregion IVsWindowPane

		#region IVsTextLinesEvents
		void IVsTextLinesEvents.OnChangeLineAttributes(int iFirstLine, int iLastLine)
		{
			// This method gets called by the environment when something has been
			// updated in the the IVsTextLines buffer, like syntax highlighting.
			// Nothing needs to be done here.
		}

		void IVsTextLinesEvents.OnChangeLineText(TextLineChange[] pTextLineChange, int fLast)
		{
			// This method gets called by the environment when someone is updating
			// the IVsTextLines buffer.  Unless the change comes from this editor,
			// the view is reloaded to keep it in sync with the buffer.
			if (!updatingOnUserEdit)
			{
				// get document text
				int countOfLines;
				textLines.GetLineCount(out countOfLines);
				int lenghtOfLine;
				textLines.GetLengthOfLine(countOfLines - 1, out lenghtOfLine);
				string text;
				textLines.GetLineText(0, 0, countOfLines - 1, lenghtOfLine, out text);

				// Load our editor control with the new text
				try
				{
					LoadFromText(text);
					UnregisterErrorTask();
				}
				catch (System.Xml.XmlException xmlException)
				{
					ProcessXmlException(xmlException);
				}
			}
		}
		#endregion IVsTextLinesEvents

		#region IVsDeferredDocView
		int IVsDeferredDocView.get_CmdUIGuid(out Guid pGuidCmdId)
		{
			// Tell everyone what our CmdUIGuid is so they don't just pick some random UI
			pGuidCmdId = GuidList.guidEditorFactory;
			return VSConstants.S_OK;
		}

		[System.Security.Permissions.EnvironmentPermission(System.Security.Permissions.SecurityAction.Demand)]
		int IVsDeferredDocView.get_DocView(out IntPtr ppUnkDocView)
		{
			// Tell the shell which doc view we implement...
			ppUnkDocView = Marshal.GetIUnknownForObject(this);
			return VSConstants.S_OK;
		}
		#endregion IVsDeferredDocView

		#region IVsToolboxUser
		int IVsToolboxUser.IsSupported(Microsoft.VisualStudio.OLE.Interop.IDataObject pDO)
		{
			// Used by the ToolBox to determine if a given ToolboxItem can be dropped
			// on this IDesigner (EditorPane window)
			OleDataObject dataObject = new OleDataObject(pDO);
			if (dataObject.GetDataPresent(typeof(ToolboxItem)))
				return VSConstants.S_OK;

			return VSConstants.S_FALSE;
		}

		int IVsToolboxUser.ItemPicked(Microsoft.VisualStudio.OLE.Interop.IDataObject pDO)
		{
			// Handles the actual item dropped on the window.
			OleDataObject dataObject = new OleDataObject(pDO);
			dataObject.GetDataPresent(typeof(ToolboxItem));

			return VSConstants.S_OK;
		}
		#endregion IVsToolboxUser

		#region Windows Forms Overrides
		/// <summary>
		/// Make the pane a tab stop because now it is active.
		/// </summary>
		[System.Security.Permissions.EnvironmentPermission(System.Security.Permissions.SecurityAction.LinkDemand, Unrestricted = true)]
		protected override bool ProcessDialogChar(char charCode)
		{
			// Do not process space, as it will enable and disable expanders
			if (charCode != ' ' && ProcessMnemonic(charCode))
			{
				return true;
			}
			return base.ProcessDialogChar(charCode);
		}
		#endregion Winows Forms Overrides

		#region Non-interface methods
		/// <summary>
		/// sets a css tab active or inactive
		/// </summary>
		/// <param name="set"></param>
		public void SetScriptTabActive(bool set)
		{
			DesignerAction action = set ?
				DesignerAction.ActiveCodeView : DesignerAction.ActiveWYSIWYGView;
			this.ExecuteAction(action);
		}
		#endregion Public Functions		//

		#region Private Functions

		/// <summary>
		/// Does the painful constructor stuff.
		/// </summary>
		/// <param name="fileName">Input string in case we have to save to disk later</param>
		/// <param name="textBuffer">Pointer to an IVsTextLines</param>
		private void PrivateInit(string fileName, IVsTextLines textBuffer)
		{
			this.updatingOnUserEdit = false;
			this.gettingCheckoutStatus = false;

			// Init member vars
			this.textLines = textBuffer;
			this.fileName = fileName;
		}

		/// <summary>
		/// Initializes the ToolBoxService for the editorpane with a list of Toolboxitems that
		/// will be seen in the toolbox when the associated designer window/pane is active...
		/// </summary>
		/// <param name="serviceProvider">Interface to access the Visual Studio services</param>
		private void InitializeToolBoxService(IServiceProvider serviceProvider)
		{
			ToolBoxServiceVS toolboxService = new ToolBoxServiceVS(vsServiceProvider);

			Type[] types = new Type[] 
			{ 
				typeof(System.Data.DataSet)
				, typeof(System.Data.DataView)

				, typeof(System.Data.OleDb.OleDbConnection)
				, typeof(System.Data.OleDb.OleDbDataAdapter)
				
				, typeof(System.Data.Odbc.OdbcConnection)
				, typeof(System.Data.Odbc.OdbcDataAdapter)

				, typeof(System.Data.SqlClient.SqlConnection)
				, typeof(System.Data.SqlClient.SqlDataAdapter)
			};
			foreach(Type t in types)
			{
				toolboxService.AddToolboxItem(new System.Drawing.Design.ToolboxItem(t), "Data");
			}

			this.Toolbox = toolboxService;
		}

		/// <summary>
		/// Sets the text of the editor pane by setting the text buffer for the entire
		/// document.
		/// </summary>
		/// <param name="newText">The new text to be set.</param>
		private void SetText(string newText)
		{
			// Obtain last line index and last line length for the text buffer.
			int lastLine;
			int lenghtOfLastLine;
			ErrorHandler.ThrowOnFailure(textLines.GetLastLineIndex(out lastLine, out lenghtOfLastLine));

			// Set length of new text.
			int length = newText == null ? 0 : newText.Length;

			// Marshal native buffer.
			IntPtr pointer = Marshal.StringToCoTaskMemAuto(newText);
			try
			{
				// Call replace lines to update the buffer with the new text.
				ErrorHandler.ThrowOnFailure(textLines.ReplaceLines(0, 0, lastLine, lenghtOfLastLine, pointer, length, null));
			}
			finally
			{
				// Free handle.
				Marshal.FreeCoTaskMem(pointer);
			}
		}

		/// <summary>
		/// Loads the specified text into the editor control.
		/// </summary>
		/// <param name="text">Source text</param>
		private void LoadFromText(string text)
		{
			Stream stream = new System.IO.MemoryStream();
			StreamWriter writer = new StreamWriter(stream, System.Text.Encoding.Unicode);
			writer.Write(text);
			writer.Flush();
			stream.Position = 0;

			try
			{
				//disable the documentcontentchanged-listener while writing the value to editorcontrol
				//editorcontrol does not accept the value otherwise
				_contentChangeLatched = true;
				LoadReport(stream);
				UndoManager.Clear();
			}
			finally
			{
				_contentChangeLatched = false;
			}
		}

		private string GetRpxText()
		{
			Stream stream = new System.IO.MemoryStream();
			SaveReport(stream);
			stream.Position = 0;
			System.IO.StreamReader reader = new StreamReader(stream, System.Text.Encoding.Unicode);
			return reader.ReadToEnd();
		}

		/// <summary>
		/// Gets a service
		/// </summary>
		/// <param name="serviceType"></param>
		/// <returns></returns>
		private object GetVSService(Type serviceType)
		{
			if (vsServiceProvider != null)
			{
				return vsServiceProvider.GetService(serviceType);
			}
			return null;
		}

		/// <summary>
		/// This function when called asks the HierarchyNode proxy, vsTracker, if
		/// the file can be edited.  If the file is under source control and is
		/// checked in the proxy will offer to check it out.
		/// </summary>
		private bool CanEditFile()
		{
			if (gettingCheckoutStatus)
			{
				return false;
			}

			IVsQueryEditQuerySave2 queryEditSave =
				(IVsQueryEditQuerySave2)GetVSService(
				typeof(SVsQueryEditQuerySave));

			try
			{
				gettingCheckoutStatus = true;

				// Now call the QueryEdit method to find the edit status of this file
				string[] documents = { fileName };
				uint result;
				uint outFlags;

				// Note that this function can popup a dialog to ask the user to checkout the file.
				// When this dialog is visible, it is possible to receive other request to change
				// the file and this is the reason for the complexity here.
				int hr = queryEditSave.QueryEditFiles(
					0,					// Flags
					1,					// Number of elements in the array
					documents,			// Files to edit
					null,				// Input flags
					null,				// Input array of VSQEQS_FILE_ATTRIBUTE_DATA
					out result,			// result of the checkout
					out outFlags		// Additional flags
					);
				if (ErrorHandler.Succeeded(hr) && (result == (uint)tagVSQueryEditResult.QER_EditOK))
				{
					// We were able to checkout the file.
					return true;
				}
			}
			finally
			{
				gettingCheckoutStatus = false;
			}
			return false;
		}

		private void AdviseTextLinesEvents(bool subscribe)
		{
			IVsTextManager textManager = (IVsTextManager)GetVSService(typeof(SVsTextManager));

			IConnectionPointContainer cpContainer = textLines as IConnectionPointContainer;
			if (cpContainer != null)
			{
				Guid cp = typeof(IVsTextLinesEvents).GUID;
				IConnectionPoint connPoint;
				cpContainer.FindConnectionPoint(ref cp, out connPoint);

				if (subscribe)
				{
					// Be sure to set the value of the cookie if we are subscribing.
					connPoint.Advise(this, out cookie);
				}
				else
				{
					if (cookie == 0)
					{
						return;
					}
					connPoint.Unadvise(cookie);
					// Reset cookie to 0 if we are unsubscribing
					cookie = 0;
				}

			}
			if (textManager != null)
			{
				if (subscribe)
				{
					textManager.RegisterIndependentView(this, textLines);
				}
				else
				{
					textManager.UnregisterIndependentView(this, textLines);
				}
			}
		}

		/// <summary>
		/// Dislpays information about a XML exception in the Visual Studio Task List.
		/// </summary>
		/// <param name="xmlException"></param>
		private void ProcessXmlException(XmlException xmlException)
		{
			if (xmlException != null && !string.IsNullOrEmpty(xmlException.Message))
			{
				UnregisterErrorTask();
				ErrorTask task;
				foreach (ErrorTask t in errorListProvider.Tasks)
				{
					if (t.Text.Equals(xmlException.Message) && t.Document.Equals(fileName))
					{
						RegisterErrorTask(t);
						return;
					}
				}
				task = new ErrorTask(xmlException);
				task.Document = fileName;
				task.Line = xmlException.LineNumber - 1;
				task.Column = xmlException.LinePosition - 1;
				RegisterErrorTask(task);
			}
		}

		/// <summary>
		/// Unregister all error tasks.
		/// </summary>
		private void UnregisterErrorTask()
		{
			List<ErrorTask> removeList = new List<ErrorTask>();
			foreach(KeyValuePair<ErrorTask, ArrayList> pair in errorTasks)
			{
				UnregisterErrorTask(pair.Key);
				if (errorTasks[pair.Key] == null || errorTasks[pair.Key].Count == 0)
				{
					removeList.Add(pair.Key);
				}
			}
			foreach (ErrorTask task in removeList)
			{
				errorTasks.Remove(task);
			}
		}

		/// <summary>
		/// Unregister an error task.
		/// </summary>
		/// <param name="task"></param>
		private void UnregisterErrorTask(ErrorTask task)
		{
			if (errorTasks.ContainsKey(task) && errorTasks[task] != null && errorTasks[task].Count > 0)
			{
				if (errorTasks[task].Contains(this))
				{
					errorTasks[task].Remove(this);
				}
				if (errorTasks[task].Count == 0
					&& errorListProvider.Tasks.Contains(task))
				{
					errorListProvider.Tasks.Remove(task);
				}
			}
		}

		/// <summary>
		/// Registers an error task.
		/// </summary>
		/// <param name="task"></param>
		private void RegisterErrorTask(ErrorTask task)
		{
			if (!errorTasks.ContainsKey(task))
			{
				errorTasks.Add(task, new ArrayList());
				errorTasks[task].Add(this);
			}
			if (errorTasks[task] == null)
			{
				errorTasks[task] = new ArrayList();
			}
			if (!errorTasks[task].Contains(this))
			{
				errorTasks[task].Add(this);
			}
			if (!errorListProvider.Tasks.Contains(task))
			{
				task.Navigate +=
					new EventHandler(NavigateDocument);
				errorListProvider.Tasks.Add(task);
				errorListProvider.DisableAutoRoute = false;
				errorListProvider.ForceShowErrors();
			}
		}

		#endregion

		#region EventHandler
		private void Designer_StatusChanged(object sender, EventArgs e)
		{
		}

		private void NavigateDocument(object sender, EventArgs e)
		{
			ErrorTask task = sender as ErrorTask;
			if (task == null)
				return;

			EnvDTE.DTE dte = GetVSService(typeof(EnvDTE._DTE)) as EnvDTE.DTE;
			if (dte == null) return;

			dte.ItemOperations.OpenFile(fileName, EnvDTE.Constants.vsViewKindTextView);
		}

		/// <summary>
		/// On change to editor control, update text bufffer.
		/// </summary>
		private void DocumentContentChangedHandler()
		{
			if (_contentChangeLatched) return;

			// Make sure we can edit the file
			if (!CanEditFile())
			{
				return;
			}

			try
			{
				// Keep track of updates so that we don't sent to self
				updatingOnUserEdit = true;

				// Update the shared TextBuffer with the change
				// take the rpx file and set it to the textbuffer, that another editor plugin can take the text over
				SetText(GetRpxText());
			}
			finally
			{
				updatingOnUserEdit = false;
			}
		}

		private void Designer_LayoutChanged(object sender, LayoutChangedArgs e)
		{
			DocumentContentChangedHandler();
		}

		void Designer_ScriptChanged(object sender, ScripEditorEventArgs e)
		{
			DocumentContentChangedHandler();
		}

		/// <summary>
		/// When somebody clicks on our control, advertise it so that the Properties window
		/// displays this control's properties
		/// </summary>
		private void Designer_SelectionChanged()
		{
			selContainer = new SelectionContainer(false, false);
			selContainer.SelectableObjects = this.Components;
			selContainer.SelectedObjects = this.Selection;

			ITrackSelection ts = TrackSelection;
			if (ts != null)
				ts.OnSelectChange(selContainer);
		}

		/// <summary>
		/// Activates the properties window
		/// </summary>
		private void PropertiesWindowActivateHandler(object sender, EventArgs e)
		{
			IVsUIShell uiShell = (IVsUIShell)GetVSService(typeof(IVsUIShell));
			if (uiShell != null)
			{
				IVsWindowFrame frame = null;
				Guid slotGuid = StandardToolWindows.PropertyBrowser;
				uiShell.FindToolWindow(0, ref slotGuid, out frame);
				if (frame != null)
					frame.Show();
			}
		}


		private void InitializeComponent()
		{
			this.SelectionChanged += new DataDynamics.ActiveReports.Design.SelectionChangedEventHandler(Designer_SelectionChanged);
			this.StatusChanged += new DataDynamics.ActiveReports.Design.StatusChangedEventHandler(Designer_StatusChanged);
			this.LayoutChanged += new DataDynamics.ActiveReports.Design.LayoutChangedEventHandler(Designer_LayoutChanged);
			this.ScriptChanged += new DataDynamics.ActiveReports.Design.ScriptChangedEventHandler(Designer_ScriptChanged);
		}
		#endregion


		#region Window > New Window

		private IMenuCommandService MenuCmdService
		{
			get
			{
				if (_msc == null)
				{
					_msc = DesignerHost.GetService(typeof(IMenuCommandService)) as IMenuCommandService;
				}
				return _msc;
			}
		}

		int IOleCommandTarget.QueryStatus(ref Guid pguidCmdGroup, uint cCmds, OLECMD[] prgCmds, IntPtr pCmdText)
		{
			if (pguidCmdGroup == GuidList.guidVSStd97)
			{
				VSConstants.VSStd97CmdID id = (VSConstants.VSStd97CmdID)prgCmds[0].cmdID;
				switch (id)
				{
					case VSConstants.VSStd97CmdID.MultiLevelUndo:
					case VSConstants.VSStd97CmdID.MultiLevelRedo:
					case VSConstants.VSStd97CmdID.MultiLevelUndoList:
					case VSConstants.VSStd97CmdID.MultiLevelRedoList:
						prgCmds[0].cmdf = (uint)QueryUndoRedoCommandStatus(id);
						return VSConstants.S_OK;
				}
			}

			CommandID cmd = new CommandID(pguidCmdGroup, (int)prgCmds[0].cmdID);
			if (MenuCmdService.FindCommand(cmd) != null)
			{

				IVsPackageIntegration vs =
					DesignerHost.GetService(typeof(IVsPackageIntegration)) as IVsPackageIntegration;

				if (vs == null)
					return OLECMDERR_E_NOTSUPPORTED;

				prgCmds[0].cmdf = vs.QueryOleStatus(cmd);
				return VSConstants.S_OK;
			}
			return OLECMDERR_E_NOTSUPPORTED;
		}

		int IOleCommandTarget.Exec(ref Guid pguidCmdGroup, uint nCmdID, uint nCmdexecopt, IntPtr pvaIn, IntPtr pvaOut)
		{
			if (pguidCmdGroup == GuidList.guidVSStd97)
			{
				VSConstants.VSStd97CmdID id = (VSConstants.VSStd97CmdID)nCmdID;
				switch (id)
				{
					case VSConstants.VSStd97CmdID.MultiLevelUndo:
					case VSConstants.VSStd97CmdID.MultiLevelRedo:
					case VSConstants.VSStd97CmdID.MultiLevelUndoList:
					case VSConstants.VSStd97CmdID.MultiLevelRedoList:
						return ProcessUndoRedoCommand(id, pvaIn, pvaOut);
				}
			}

			if (pguidCmdGroup == GuidList.guidVSStd97)
			{
				int newId = (int)nCmdID;
				if (newId == StandardCommands.MultiLevelUndo.ID)
					newId = StandardCommands.Undo.ID;
				else if (newId == StandardCommands.MultiLevelRedo.ID)
					newId = StandardCommands.Redo.ID;
				if (newId != nCmdID)
					nCmdID = (uint)newId;
			}

			CommandID cmd = new CommandID(pguidCmdGroup, (int)nCmdID);
			MenuCommand menu = MenuCmdService.FindCommand(cmd);
			if (menu != null)
			{
				menu.Invoke();
				return VSConstants.S_OK;
			}
			return OLECMDERR_E_NOTSUPPORTED;
		}

		private OLECMDF QueryUndoRedoCommandStatus(VSConstants.VSStd97CmdID id)
		{
			OLECMDF status = OLECMDF.OLECMDF_SUPPORTED;
			switch (id)
			{
				case VSConstants.VSStd97CmdID.MultiLevelUndo:
					if (QueryActionEnabled(Design.DesignerAction.Undo))
					{
						status |= OLECMDF.OLECMDF_ENABLED;
					}
					break;
				case VSConstants.VSStd97CmdID.MultiLevelRedo:
					if (QueryActionEnabled(Design.DesignerAction.Redo))
					{
						status |= OLECMDF.OLECMDF_ENABLED;
					}
					break;
				default:
					status |= OLECMDF.OLECMDF_ENABLED;
					break;
			}
			return status;
		}

		private int ProcessUndoRedoCommand(VSConstants.VSStd97CmdID id, IntPtr vaIn, IntPtr vaOut)
		{
			switch (id)
			{
				case VSConstants.VSStd97CmdID.MultiLevelUndoList:
					{
						string[] items = new string[UndoManager.UndoCount];
						for (int i = 0; i < UndoManager.UndoCount; ++i)
						{
							items[i] = UndoManager.UndoDescription(i);
						}
						Array.Reverse(items);
						Marshal.GetNativeVariantForObject(items, vaOut);
						break;
					}
				case VSConstants.VSStd97CmdID.MultiLevelRedoList:
					{
						string[] items = new string[UndoManager.RedoCount];
						for (int i = 0; i < UndoManager.RedoCount; ++i)
						{
							items[i] = UndoManager.RedoDescription(i);
						}
						Array.Reverse(items);
						Marshal.GetNativeVariantForObject(items, vaOut);
						break;
					}
				case VSConstants.VSStd97CmdID.MultiLevelUndo:
				case VSConstants.VSStd97CmdID.MultiLevelRedo:
					{
						int count = 1;
						if (vaIn != IntPtr.Zero)
						{
							count = (int)Marshal.GetObjectForNativeVariant(vaIn);
						}
						while (count-- > 0)
						{
							if (id == VSConstants.VSStd97CmdID.MultiLevelUndo)
							{
								ExecuteAction(Design.DesignerAction.Undo);
							}
							else
							{
								ExecuteAction(Design.DesignerAction.Redo);
							}
						}
						break;
					}
			}
			return VSConstants.S_OK;
		}

		#endregion

		#region Helper method

		/// <summary>
		/// A helper generic method that is to be used when implicit casting is not supported.
		/// Gets the first value of the collection
		/// </summary>
		/// <typeparam name="T">
		/// The type of the first value
		/// </typeparam>
		/// <param name="collection">
		/// collection to be searched for first value
		/// </param>
		/// <returns>
		/// returns the firt value of the collection if found
		/// otherwise null
		/// </returns>
		private static T GetFirstValue<T>(ICollection collection)
		{
			foreach (T item in collection)
			{
				return item;
			}
			return default(T);
		}
		#endregion

		private const int OLECMDERR_E_NOTSUPPORTED = unchecked((int)0x80040100);

		// This flag will latch current reports's update
		private bool _contentChangeLatched;

		private IMenuCommandService _msc;

		private static Dictionary<ErrorTask, ArrayList> errorTasks = new Dictionary<ErrorTask, ArrayList>();
	}
}
