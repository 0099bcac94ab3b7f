using System;
using System.Collections.Generic;
using System.ComponentModel.Design;
using Microsoft.VisualStudio.TextManager.Interop;
using Microsoft.VisualStudio.Shell.Interop;
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Design;
using EnvDTE80;
using Microsoft.VisualStudio.Shell;

namespace DataDynamics.ActiveReports.Package.Editor
{
	/// <summary>
	/// Visual Studio Implementation of a ToolBoxService
	/// </summary>
	/// <remarks>
	/// We did not use the ToolBoxService.cs from the System.Design because we would have had to use
	/// the wrappers in there, and now it seemed little more maintainable to create a VS implementation.
	/// </remarks>
	class ToolBoxServiceVS : IToolboxService
	{
		#region Fields

		static readonly Dictionary<string, List<ToolboxItem>> _toolBoxItems = new Dictionary<string, List<ToolboxItem>>();
		readonly IVsToolbox _VStoolbox;
		string _selectedCategory = string.Empty;

		#endregion Fields

		#region Constructor

		/// <summary>
		/// ToolBoxService Constructor.
		/// </summary>
		/// <param name="serviceProvider"></param>
		public ToolBoxServiceVS(IServiceProvider serviceProvider)
		{
			if (serviceProvider == null)
			{
				throw new NullReferenceException("ServiceProvider");
			}
			this._VStoolbox = serviceProvider.GetService(typeof(SVsToolbox)) as IVsToolbox;
			if (_VStoolbox == null)
			{
				throw new NullReferenceException("IVsToolbox");
			}
		}

		#endregion Constructor

		#region Private Methods

		/// <summary>
		/// Add an Item to the VS Toolbox.
		/// </summary>
		/// <param name="toolboxItem"></param>
		private void AddItemToVS(ToolboxItem toolboxItem, string category)
		{
			OleDataObject dataObject = new OleDataObject();
			((IDataObject)dataObject).SetData(typeof(ToolboxItem), toolboxItem );

			TBXITEMINFO[] item = new TBXITEMINFO[1];
			item[0].bstrText = toolboxItem.DisplayName;
			item[0].hBmp = toolboxItem.Bitmap.GetHbitmap();
			_VStoolbox.AddItem(dataObject, item, category);
		}

		#endregion Private Methods

		#region IToolboxService Members

		public void AddToolboxItem(ToolboxItem toolboxItem, string category)
		{
			if (!_toolBoxItems.ContainsKey(category))
			{
				_VStoolbox.RemoveTab(category);
			}

			//Add the ToolBoxItem to the item list.
			if (!_toolBoxItems.ContainsKey(category))
			{
				_toolBoxItems[category] = new List<ToolboxItem>();
			}

			bool found = false;
			foreach(ToolboxItem tBI in _toolBoxItems[category])
			{
				if (tBI.DisplayName == toolboxItem.DisplayName)
				{
					found = true;
					break;
				}
			}

			if (!found)
			{
				AddItemToVS(toolboxItem, category);
				_toolBoxItems[category].Add(toolboxItem);
			}
		}

		/// <summary>
		/// Reads the ToolboxItem stored in the given DataObject.
		/// </summary>
		/// <param name="serializedObject"></param>
		/// <param name="host"></param>
		/// <returns></returns>
		public ToolboxItem DeserializeToolboxItem(object serializedObject, IDesignerHost host)
		{
			if (serializedObject is DataObject)
			{
				DataObject doj = serializedObject as DataObject;

				return doj.GetData(typeof(ToolboxItem)) as ToolboxItem;
			}

			//Unable to deserialize a ToolBox Item
			return null;
		}

		/// <summary>
		/// Retrieve a toolboxItemCollection based on the category value.
		/// </summary>
		/// <param name="category"></param>
		/// <returns></returns>
		public ToolboxItemCollection GetToolboxItems(string category)
		{
			if (!_toolBoxItems.ContainsKey(category))
			{
				return null;
			}

			return new ToolboxItemCollection(_toolBoxItems[category].ToArray());
		}

		/// <summary>
		/// Determine if we can handle the object coming into the toolbox service.
		/// </summary>
		/// <param name="serializedObject"></param>
		/// <param name="host"></param>
		/// <returns></returns>
		public bool IsToolboxItem(object serializedObject, IDesignerHost host)
		{
			DataObject dObj = serializedObject as DataObject;
			return (dObj != null) && dObj.GetDataPresent(typeof(ToolboxItem));
		}

		/// <summary>
		/// Retrieve the currently selected ToolboxItem.
		/// </summary>
		/// <param name="host"></param>
		/// <returns></returns>
		public ToolboxItem GetSelectedToolboxItem(IDesignerHost host)
		{
			return this.GetSelectedToolboxItem();
		}

		public ToolboxItem GetSelectedToolboxItem()
		{
			Microsoft.VisualStudio.OLE.Interop.IDataObject dataObject = null;
			_VStoolbox.GetData(out dataObject);

			if(dataObject is DataObject)
			{
				DataObject data = (dataObject as DataObject);
				return data.GetData(typeof(ToolboxItem)) as ToolboxItem;
			}
			return null;
		}

		/// <summary>
		/// Cannot do this, so just return.
		/// </summary>
		public void Refresh()
		{
		}

		/// <summary>
		/// Try and change the cursor, can't.
		/// </summary>
		/// <returns></returns>
		public bool SetCursor()
		{
			return false;
		}

		/// <summary>
		/// Set's the currently selected tool back to pointer after we've used the tool.
		/// </summary>
		public void SelectedToolboxItemUsed()
		{
			_VStoolbox.SelectItem(null);
		}

		/// <summary>
		/// Gives us the toollbox category name.
		/// </summary>
		public string SelectedCategory
		{
			get
			{
				return _selectedCategory;
			}
			set
			{
				_selectedCategory = _toolBoxItems.ContainsKey(value) ? value : _selectedCategory;
			}
		}


		public void AddCreator(ToolboxItemCreatorCallback creator, string format)
		{
			throw new NotImplementedException();
		}

		public void AddCreator(ToolboxItemCreatorCallback creator, string format, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public void AddLinkedToolboxItem(ToolboxItem toolboxItem, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public void AddLinkedToolboxItem(ToolboxItem toolboxItem, string category, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public void AddToolboxItem(ToolboxItem toolboxItem)
		{
			throw new NotImplementedException();
		}

		public ToolboxItemCollection GetToolboxItems()
		{
			throw new NotImplementedException();
		}

		public ToolboxItem DeserializeToolboxItem(object serializedObject)
		{
			throw new NotImplementedException();
		}

		public ToolboxItemCollection GetToolboxItems(IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public ToolboxItemCollection GetToolboxItems(string category, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public bool IsSupported(object serializedObject, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public bool IsSupported(object serializedObject, System.Collections.ICollection filterAttributes)
		{
			throw new NotImplementedException();
		}

		public void RemoveCreator(string format)
		{
			throw new NotImplementedException();
		}

		public void RemoveCreator(string format, IDesignerHost host)
		{
			throw new NotImplementedException();
		}

		public void RemoveToolboxItem(ToolboxItem toolboxItem)
		{
			throw new NotImplementedException();
		}

		public void RemoveToolboxItem(ToolboxItem toolboxItem, string category)
		{
			throw new NotImplementedException();
		}

		public object SerializeToolboxItem(ToolboxItem toolboxItem)
		{
			throw new NotImplementedException();
		}

		public void SetSelectedToolboxItem(ToolboxItem toolboxItem)
		{
			throw new NotImplementedException();
		}

		public bool IsToolboxItem(object serializedObject)
		{
			throw new NotImplementedException();
		}

		public CategoryNameCollection CategoryNames
		{
			get { throw new NotImplementedException(); }
		}

		#endregion IToolboxService Members
	}
}
