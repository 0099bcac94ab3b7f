/*
 * Exposes settings and status of a hosted ActiveX image control as .NET properties on the
 * AxHost-derived AxImageBox wrapper. Every property here follows one pattern. The accessor first
 * checks the shared ocx field and throws AxHost.InvalidActiveXStateException naming the property
 * and the kind of access. It then forwards the read or write unchanged to the same-named member of
 * ocx. The wrapper keeps no copy of any value and checks or converts nothing on the way through,
 * so every call needs ocx to be non-null. Properties with only a getter are read-only from .NET
 * code.
 */
using System.Runtime.InteropServices;
using System.Windows.Forms;
using System.ComponentModel;

namespace AxcsXImage 
{
	// Summary description for AxImageBox.
	//   Objects of this type can be added to the toolbox 
	//   (refer to the .NET docs for more information)
	
	public partial class AxImageBox : AxHost
	{ 
		/// <summary>
		/// DesignerSerializationVisibility.Hidden stops the Windows Forms designer from writing
		/// this value into generated initialization code, and Browsable(false) hides it from the
		/// property grid. DispId gives the COM dispatch identifier the member maps to. The same
		/// attribute trio recurs on the properties below.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(243)]
		[ Browsable( false ) ]
		public virtual string FFO_CustomField17
		{
			// Reads cache nothing in the wrapper, so each get asks ocx again and always reflects
			// the control's current value.
			get
			{
				// The null check must come before the dereference. Without it, access while ocx is
				// null would surface as a NullReferenceException instead of the ActiveX-state
				// exception that names the property.
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_CustomField17", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_CustomField17;
			}
			// The setter has its own guard passing PropertySet, so a caller can tell from the
			// exception whether a failed access was a write or a read.
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_CustomField17", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				// The string is handed on exactly as given, including null or empty, with no
				// trimming or length check in the wrapper.
				ocx.FFO_CustomField17 = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(244)]
		[ Browsable( false ) ]
		public virtual string FFO_CustomField18
		{
			get
			{
				// The property name in the exception is a string literal repeated in both
				// accessors. A rename has to update both literals, or the messages will name a
				// member that no longer exists.
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_CustomField18", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_CustomField18;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_CustomField18", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_CustomField18 = value;
			}
		}
		
		/// <summary>
		/// Same guarded pass-through as the neighbouring custom fields; only the name and dispatch
		/// identifier change, and those two must stay in step with the member on ocx.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(245)]
		[ Browsable( false ) ]
		public virtual string FFO_CustomField19
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_CustomField19", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_CustomField19;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_CustomField19", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_CustomField19 = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(246)]
		[ Browsable( false ) ]
		public virtual string FFO_CustomField20
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_CustomField20", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_CustomField20;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_CustomField20", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_CustomField20 = value;
			}
		}
		
		/// <summary>
		/// A free-text string passed through in both directions; whatever length limit applies is
		/// enforced, if at all, by ocx and not here.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(247)]
		[ Browsable( false ) ]
		public virtual string FFO_ImageNotes
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_ImageNotes", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_ImageNotes;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_ImageNotes", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_ImageNotes = value;
			}
		}
		
		/// <summary>
		/// FFO_Title, FFO_Author and FFO_AuthorsPosition below share the same read/write string
		/// shape, each with its own consecutive dispatch identifier.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(248)]
		[ Browsable( false ) ]
		public virtual string FFO_Title
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_Title", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_Title;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_Title", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_Title = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(249)]
		[ Browsable( false ) ]
		public virtual string FFO_Author
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_Author", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_Author;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_Author", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_Author = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(250)]
		[ Browsable( false ) ]
		public virtual string FFO_AuthorsPosition
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"FFO_AuthorsPosition", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.FFO_AuthorsPosition;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("FFO_AuthorsPosition", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.FFO_AuthorsPosition = value;
			}
		}
		
		/// <summary>
		/// Credentials are held only by the control, since the wrapper declares no field for them.
		/// Hidden keeps the designer from putting their values into generated code.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(251)]
		[ Browsable( false ) ]
		public virtual string URLUserName
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"URLUserName", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.URLUserName;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("URLUserName", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.URLUserName = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(252)]
		[ Browsable( false ) ]
		public virtual string URLPassword
		{
			get
			{
				// Reading returns whatever ocx currently stores; the wrapper does not mask or
				// transform the value.
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"URLPassword", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.URLPassword;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("URLPassword", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.URLPassword = value;
			}
		}
		
		/// <summary>
		/// A bool passed straight through; setting it affects only later operations that ocx
		/// performs, since the wrapper triggers nothing itself.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(253)]
		[ Browsable( false ) ]
		public virtual bool ProgressiveJPEG
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"ProgressiveJPEG", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.ProgressiveJPEG;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ProgressiveJPEG", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ProgressiveJPEG = value;
			}
		}
		
		/// <summary>
		/// The setter forwards any double without comparing it to TwainContrastMin,
		/// TwainContrastMax or TwainContrastStep. Any clamping or rejection of out-of-range values
		/// is left to ocx.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(255)]
		[ Browsable( false ) ]
		public virtual double TwainContrast
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainContrast", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainContrast;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainContrast", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainContrast = value;
			}
		}
		
		/// <summary>
		/// Getter only, so assigning TwainContrastMin from .NET code is a compile error. Reading it
		/// while ocx is null throws an exception carrying "TwainContrastMin" and PropertyGet.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(256)]
		[ Browsable( false ) ]
		public virtual double TwainContrastMin
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainContrastMin", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainContrastMin;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(257)]
		[ Browsable( false ) ]
		public virtual double TwainContrastMax
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainContrastMax", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainContrastMax;
			}
		}
		
		/// <summary>
		/// Like the Min and Max values, the step is read-only here and is not used by the
		/// TwainContrast setter in this file.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(258)]
		[ Browsable( false ) ]
		public virtual double TwainContrastStep
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainContrastStep", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainContrastStep;
			}
		}
		
		/// <summary>
		/// Mirrors TwainContrast: a writable double whose bounds and step are exposed by the three
		/// read-only properties that follow, again unchecked by the wrapper.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(259)]
		[ Browsable( false ) ]
		public virtual double TwainBrightness
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainBrightness", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainBrightness;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainBrightness", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainBrightness = value;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(260)]
		[ Browsable( false ) ]
		public virtual double TwainBrightnessMin
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainBrightnessMin", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainBrightnessMin;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(261)]
		[ Browsable( false ) ]
		public virtual double TwainBrightnessMax
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainBrightnessMax", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainBrightnessMax;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(262)]
		[ Browsable( false ) ]
		public virtual double TwainBrightnessStep
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainBrightnessStep", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainBrightnessStep;
			}
		}
		
		/// <summary>
		/// A writable bool that sits beside TwainBrightness; the wrapper does not link the two, and
		/// how they interact is up to ocx.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(263)]
		[ Browsable( false ) ]
		public virtual bool TwainAutoBright
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainAutoBright", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainAutoBright;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainAutoBright", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainAutoBright = value;
			}
		}
		
		/// <summary>
		/// Read-only: the wrapper offers no way to set HasADF, only to query it through ocx.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(265)]
		[ Browsable( false ) ]
		public virtual bool HasADF
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"HasADF", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.HasADF;
			}
		}
		
		/// <summary>
		/// Writable independently of HasADF. The setter does not consult HasADF before forwarding,
		/// so any value reaches ocx.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(266)]
		[ Browsable( false ) ]
		public virtual bool UseADF
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"UseADF", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.UseADF;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("UseADF", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.UseADF = value;
			}
		}
		
		/// <summary>
		/// TwainMultiImage, TwainPageCount and TwainImagesToRead are separate members; the wrapper
		/// never derives one from another.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(267)]
		[ Browsable( false ) ]
		public virtual bool TwainMultiImage
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainMultiImage", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainMultiImage;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainMultiImage", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainMultiImage = value;
			}
		}
		
		/// <summary>
		/// Read-only int with no caching, so two reads can differ if ocx updates the count between
		/// them.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(268)]
		[ Browsable( false ) ]
		public virtual int TwainPageCount
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainPageCount", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainPageCount;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(269)]
		[ Browsable( false ) ]
		public virtual int TwainImagesToRead
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainImagesToRead", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainImagesToRead;
			}
			// Zero, negative or very large ints are forwarded unchanged; any limit on the number
			// of images comes from ocx.
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainImagesToRead", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainImagesToRead = value;
			}
		}
		
		/// <summary>
		/// Typed int, while TwainDuplexEnabled is bool. Callers must compare against int values,
		/// and the wrapper gives no names for them.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(274)]
		[ Browsable( false ) ]
		public virtual int TwainDuplexSupported
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainDuplexSupported", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainDuplexSupported;
			}
		}
		
		/// <summary>
		/// Writable bool forwarded without checking TwainDuplexSupported first.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(275)]
		[ Browsable( false ) ]
		public virtual bool TwainDuplexEnabled
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainDuplexEnabled", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainDuplexEnabled;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainDuplexEnabled", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainDuplexEnabled = value;
			}
		}
		
		/// <summary>
		/// A string forwarded in both directions; null or empty reaches ocx as given.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(276)]
		[ Browsable( false ) ]
		public virtual string PrintTitle
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"PrintTitle", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.PrintTitle;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("PrintTitle", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PrintTitle = value;
			}
		}
		
		/// <summary>
		/// A writable double with no Min, Max or Step companions in this file, so the wrapper
		/// exposes no range for it at all.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(281)]
		[ Browsable( false ) ]
		public virtual double TwainThreshold
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainThreshold", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainThreshold;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("TwainThreshold", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.TwainThreshold = value;
			}
		}
		
		/// <summary>
		/// A plain int in both directions. The wrapper defines no constants or enum for it, so
		/// valid values are whatever ocx accepts.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(283)]
		[ Browsable( false ) ]
		public virtual int PrintPaperSize
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"PrintPaperSize", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.PrintPaperSize;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("PrintPaperSize", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.PrintPaperSize = value;
			}
		}
		
		/// <summary>
		/// TwainMaxWidth and TwainMaxHeight below are read-only doubles; nothing in the wrapper
		/// compares other settings against them.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(284)]
		[ Browsable( false ) ]
		public virtual double TwainMaxWidth
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainMaxWidth", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainMaxWidth;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(285)]
		[ Browsable( false ) ]
		public virtual double TwainMaxHeight
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"TwainMaxHeight", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.TwainMaxHeight;
			}
		}
		
		/// <summary>
		/// Read-only int queried from ocx on every access, so each read fetches the current count
		/// anew.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(286)]
		[ Browsable( false ) ]
		public virtual int PrinterCount
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"PrinterCount", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.PrinterCount;
			}
		}
		
		/// <summary>
		/// Read-only bool, separate from HasADF and UseADF; the wrapper neither sets nor combines
		/// these three.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(296)]
		[ Browsable( false ) ]
		public virtual bool ADFLoaded
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"ADFLoaded", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.ADFLoaded;
			}
		}
		
		/// <summary>
		/// IsBlank is read-only while BlankTol beside it is writable. Changing BlankTol only
		/// forwards an int to ocx, and the wrapper recomputes nothing.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(298)]
		[ Browsable( false ) ]
		public virtual bool IsBlank
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"IsBlank", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.IsBlank;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(299)]
		[ Browsable( false ) ]
		public virtual int BlankTol
		{
			// Any int, including negative values, is passed through by the setter below without a
			// range check.
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"BlankTol", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.BlankTol;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("BlankTol", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.BlankTol = value;
			}
		}
		
		/// <summary>
		/// JPEGApproxQuality and JPEGApproxQualityError below form a read-only pair (int and
		/// double) that the wrapper only relays and never computes.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(300)]
		[ Browsable( false ) ]
		public virtual int JPEGApproxQuality
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"JPEGApproxQuality", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.JPEGApproxQuality;
			}
		}
		
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(301)]
		[ Browsable( false ) ]
		public virtual double JPEGApproxQualityError
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"JPEGApproxQualityError", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.JPEGApproxQualityError;
			}
		}
		
		/// <summary>
		/// Read-only int, relayed as-is; the wrapper attaches no meaning to particular codes.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(302)]
		[ Browsable( false ) ]
		public virtual int PostReturnCode
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"PostReturnCode", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.PostReturnCode;
			}
		}
		
		/// <summary>
		/// Read-only string from ocx, which may be null or empty when ocx returns that.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(304)]
		[ Browsable( false ) ]
		public virtual string LastFileName
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"LastFileName", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.LastFileName;
			}
		}
		
		/// <summary>
		/// A bool setting forwarded unchanged; the wrapper performs no string conversion itself.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(307)]
		[ Browsable( false ) ]
		public virtual bool ExifConvertUTF8
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"ExifConvertUTF8", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.ExifConvertUTF8;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ExifConvertUTF8", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.ExifConvertUTF8 = value;
			}
		}
		
		/// <summary>
		/// Unlike every other property in this file, ScrollSpeed lacks Browsable(false), so it can
		/// appear in the property grid. Hidden still keeps it out of designer-generated code, and
		/// the same null guard applies.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(317) ]
		public virtual int ScrollSpeed
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"ScrollSpeed", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.ScrollSpeed;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("ScrollSpeed", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				// Any int is forwarded, so range limits, if any, live in ocx.
				ocx.ScrollSpeed = value;
			}
		}
		
		/// <summary>
		/// A writable string relayed to ocx; the wrapper adds no default and passes null or empty
		/// through unchanged.
		/// </summary>
		[ DesignerSerializationVisibility( DesignerSerializationVisibility.Hidden ) ]
		[ DispId(319)]
		[ Browsable( false ) ]
		public virtual string HTTPUserAgent
		{
			get
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException(
							"HTTPUserAgent", AxHost.ActiveXInvokeKind.PropertyGet );
				return ocx.HTTPUserAgent;
			}
			set
			{
				if ( ocx == null )
					throw new AxHost.InvalidActiveXStateException("HTTPUserAgent", 
																 AxHost.ActiveXInvokeKind.PropertySet);
				ocx.HTTPUserAgent = value;
			}
		}
		
	}
    
}
