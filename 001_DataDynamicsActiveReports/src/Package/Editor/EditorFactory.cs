/*
 * Creates the editor for report documents inside the Visual Studio shell. CreateEditorInstance
 * gets a text buffer, either making a new one through the local registry or reusing the one passed
 * in, and wraps it in a single EditorPane that the factory keeps and reuses. MapLogicalView turns
 * the requested view into the physical view name Code or null. Both methods switch an open editor
 * between its script and design tabs to match. SetSite must run before CreateEditorInstance,
 * because creating a buffer reads services through vsServiceProvider.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using DataDynamics.ActiveReports.Package;
using Microsoft.VisualStudio;
using Microsoft.VisualStudio.OLE.Interop;
using Microsoft.VisualStudio.Shell.Interop;
using Microsoft.VisualStudio.Shell;
using Microsoft.VisualStudio.TextManager.Interop;

namespace DataDynamics.ActiveReports.Package.Editor
{
	/// <summary>
	/// This class can be used as a base class for simple EditorFactories.
	/// It implements a simple IVsEditorFactory interface.
	/// </summary>
	[Guid(GuidList.guidEditorFactoryString)]
    public sealed class EditorFactory : IVsEditorFactory, IDisposable
	{
		/// <summary>
		/// Value to pass to IVsEditorFactory.MapLogicalView to ask for the Code view.
		/// </summary>
		const string		_codeView				= "Code";

			private readonly ARVsPackage6 _package;

		public EditorFactory(ARVsPackage6 package)
		{
		    _package = package;
		}

		#region IVsEditorFactory Members

		/// <summary>
		/// Used for the creation of the managed editor.
		/// </summary>
        [EnvironmentPermission(SecurityAction.Demand, Unrestricted = true)]
        public int CreateEditorInstance(uint grfCreateDoc, string pszMkDocument, string pszPhysicalView, IVsHierarchy pvHier, uint itemid, IntPtr punkDocDataExisting, out IntPtr ppunkDocView, out IntPtr ppunkDocData, out string pbstrEditorCaption, out Guid pguidCmdUI, out int pgrfCDW)
		{
			IVsTextLines docData = null;

			ppunkDocView = IntPtr.Zero;
			ppunkDocData = IntPtr.Zero;
			pguidCmdUI = GuidList.guidEditorFactory;
			pgrfCDW = 0;
			pbstrEditorCaption=null;

			// Requests that neither open a file nor ask for silent creation are rejected.
			if( (grfCreateDoc & (VSConstants.CEF_OPENFILE | VSConstants.CEF_SILENT)) == 0 )
			{
				return VSConstants.E_INVALIDARG;
			}

			if(punkDocDataExisting == IntPtr.Zero)
			{
				// No buffer exists yet, so a new text buffer object is created in-process and
				// sited with the shell's service provider.
				try
				{
					ILocalRegistry localReg= (ILocalRegistry)GetVSService(typeof(SLocalRegistry));

					if(localReg != null)
					{
						IntPtr	objPtr;
						Guid guid = typeof(IVsTextLines).GUID;
						Guid clsid = typeof(VsTextBufferClass).GUID;

						localReg.CreateInstance(clsid, null, ref guid, (uint)CLSCTX.CLSCTX_INPROC_SERVER, out objPtr);
						try
						{
							docData = Marshal.GetObjectForIUnknown(objPtr) as IVsTextLines;
						}
						finally
						{
							// The wrapper from GetObjectForIUnknown holds its own reference, so
							// the reference returned by CreateInstance is released.
							Marshal.Release(objPtr);
						}

						IObjectWithSite buffer=(IObjectWithSite)docData;

						if(buffer!=null)
						{
							Microsoft.VisualStudio.OLE.Interop.IServiceProvider site=(Microsoft.VisualStudio.OLE.Interop.IServiceProvider)vsServiceProvider.GetService(typeof(Microsoft.VisualStudio.OLE.Interop.IServiceProvider));

							buffer.SetSite( site);
						}
					}
				}
				catch (Exception)
				{
					throw;
				}
			}
			else
			{
				// this seems to be the only way to extract a reference to the buffer...
				docData = Marshal.GetObjectForIUnknown(punkDocDataExisting) as IVsTextLines;
				if (docData == null) {
				    return VSConstants.VS_E_INCOMPATIBLEDOCDATA;
				}
			    // There is only one pane per factory: when it already exists, its tab is set to
			    // the requested view, and no new view or data pointer is returned.
			    if(null != this.editor)
				{
					// we don't want the new Editor to be created. Return the current one.
					this.editor.SetScriptTabActive(pszPhysicalView == _codeView);
					return VSConstants.S_OK;
				}
			}

			this.editor = new EditorPane( pszMkDocument, docData, _package);
		    // Clearing the field when the pane it holds is disposed lets the next request build a
		    // fresh pane.
		    editor.Disposed += (sender,args)=>
		        {
		            if (this.editor == sender)
		                this.editor = null;
		        };
		    editor.SetScriptTabActive(pszPhysicalView == _codeView);

			// Both pointers are new COM references handed to the caller.
			ppunkDocView = Marshal.GetIUnknownForObject(this.editor);
			ppunkDocData = Marshal.GetIUnknownForObject(docData);
			pbstrEditorCaption = Resources.EditorCaption;

			return VSConstants.S_OK;
		}

		public int SetSite(Microsoft.VisualStudio.OLE.Interop.IServiceProvider psp)
		{

            vsServiceProvider =new Microsoft.VisualStudio.Shell.ServiceProvider(psp);
			return VSConstants.S_OK;
		}

		public int Close()
		{
            Dispose(true);
			return VSConstants.S_OK;
		}
 
		/// <summary>
		/// Designer and Primary both map to a null physical view, Code maps to Code, and anything
		/// else gives E_NOTIMPL. The open editor is switched in every case, so an unmapped view
		/// also selects the design tab.
		/// </summary>
		public int MapLogicalView(ref Guid rguidLogicalView, out string pbstrPhysicalView)
		{
			pbstrPhysicalView = null;
			int returnValue = VSConstants.E_NOTIMPL;

			// First, we consider the trivial case : the Primary view.
			if(VSConstants.LOGVIEWID_Designer == rguidLogicalView)
			{
				pbstrPhysicalView = null;
				returnValue = VSConstants.S_OK;
			}
			else if(VSConstants.LOGVIEWID_Primary == rguidLogicalView)
			{
				pbstrPhysicalView = null;
				returnValue = VSConstants.S_OK;
			}
				// Next check for Code view
			else if(rguidLogicalView == VSConstants.LOGVIEWID_Code)
			{
				pbstrPhysicalView = _codeView;
				returnValue = VSConstants.S_OK;
			}
			if(null != this.editor)
				this.editor.SetScriptTabActive(pbstrPhysicalView == _codeView);
            return returnValue;
		}
		#endregion

		#region IDisposable Members

		public void Dispose()
		{
			this.Dispose(true);
		}

		#endregion
		/// <summary>
		/// Releases only the service provider; the editor pane is not disposed here.
		/// </summary>
		private void Dispose(bool disposing)
		{
			if(disposing)
			{
				if (null != this.vsServiceProvider)
				{
					this.vsServiceProvider.Dispose();
					this.vsServiceProvider = null;
				}
			}
		}

		private Microsoft.VisualStudio.Shell.ServiceProvider vsServiceProvider;

		/// <summary>
		/// Gets the package's services.
		/// </summary>
		/// <value></value>
		public object GetVSService( Type serviceType)
		{
			return this.vsServiceProvider.GetService(serviceType);
		}

		/// <summary>
		/// The one pane this factory hands out; it is null until the first CreateEditorInstance
		/// call and again after the pane is disposed.
		/// </summary>
		EditorPane editor;
	}
}
