/*
 * Exposes properties of a hosted ActiveX control to Windows Forms code as ordinary .NET properties
 * on an AxHost subclass, each forwarding its get or set straight to the ocx field. Every accessor
 * first checks ocx for null and, if it is, throws AxHost.InvalidActiveXStateException naming the
 * property and whether a get or a set failed, so nothing is read or written while ocx is
 * unassigned. Values pass through unchanged except for the two Color properties, which are
 * converted to and from OLE color integers. Each DispId ties a property to the dispatch id of the
 * matching COM member, and the designer attributes keep these run-time values out of
 * designer-generated code.
 */
namespace AxcsXImage
{
    using System;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using System.ComponentModel;
    using System.Drawing.Design;
    using System.Drawing;
    using System.ComponentModel.Design;

	#region AxHost ImageBox Wrapper
    public partial class AxImageBox : AxHost
    {
		
		/// <summary>
		/// Browsable(false) hides this property from the designer's property grid, and the Hidden
		/// serialization setting stops the designer from writing its value into generated code, so
		/// it can only be set from code at run time. DispId(320) must equal the id the COM control
		/// uses for this member, because dispatch calls are routed by that number and not by the
		/// property name.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(320)]
		public virtual int PrintPaperSource {
			// Nothing is cached in this wrapper, so every read is a fresh call into ocx and
			// reflects the control's current state.
			get {
				// The null check comes before any access to ocx, so a call made at the wrong time
				// fails with a descriptive InvalidActiveXStateException rather than a
				// NullReferenceException.
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PrintPaperSource", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PrintPaperSource;
			}
			set {
				// The setter repeats the guard but passes PropertySet, so the exception message
				// tells a failed write apart from a failed read of the same property.
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PrintPaperSource", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// The int is handed over without any range check; any rejection of an unsupported
				// value can only come from ocx itself.
				this.ocx.PrintPaperSource = value;
			}
		}
		/// <summary>
		/// This and the other PDS_ properties down to PDS_Cancel are plain string pass-throughs
		/// with consecutive DispIds 321 to 337; no trimming, validation or null check happens here,
		/// so an empty string or null reaches ocx exactly as given.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(321)]
		public virtual string PDS_Title {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Title", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Title;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Title", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// The assignment is the only step after the guard, so a failed guard leaves ocx
				// untouched and no partial state is written.
				this.ocx.PDS_Title = value;
			}
		}
		/// <summary>
		/// Same string pass-through as PDS_Title; its DispId(322) alone decides which COM member
		/// receives the value.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(322)]
		public virtual string PDS_Printer {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Printer", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Printer;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Printer", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Printer = value;
			}
		}
		/// <summary>
		/// Reads and writes go through the same ocx member, so a value set here is whatever a later
		/// get returns, unless ocx changes it in between.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(323)]
		public virtual string PDS_Paper {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Paper", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Paper;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Paper", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Paper = value;
			}
		}
		/// <summary>
		/// Like the other PDS_ members, this takes any string, with no check against a fixed set of
		/// allowed values.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(324)]
		public virtual string PDS_Orientation {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Orientation", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Orientation;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Orientation", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Orientation = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(325); the wrapper adds only the null guard for ocx.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(325)]
		public virtual string PDS_Portrait {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Portrait", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Portrait;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Portrait", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Portrait = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(326); an exception from ocx during the set propagates to
		/// the caller unchanged.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(326)]
		public virtual string PDS_Landscape {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Landscape", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Landscape;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Landscape", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Landscape = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(327); the wrapper keeps no copy of the value.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(327)]
		public virtual string PDS_PaperDefault {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_PaperDefault", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_PaperDefault;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_PaperDefault", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_PaperDefault = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(328), following the same guard-then-forward pattern.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(328)]
		public virtual string PDS_Position {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Position", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Position;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Position", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Position = value;
			}
		}
		/// <summary>
		/// Although the name suggests a coordinate, the type is string, so any number has to be
		/// formatted as text by the caller before it is assigned.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(329)]
		public virtual string PDS_Left {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Left", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Left;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Left", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Left = value;
			}
		}
		/// <summary>
		/// Same as PDS_Left: a string, not a number, handed to ocx without parsing.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(330)]
		public virtual string PDS_Top {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Top", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Top;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Top", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Top = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(331); no unit conversion is done in this wrapper.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(331)]
		public virtual string PDS_Units {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Units", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Units;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Units", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Units = value;
			}
		}
		/// <summary>
		/// Typed as string despite the name, so a count such as 2 must be passed as "2"; nothing
		/// here parses or validates it.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(332)]
		public virtual string PDS_Copies {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Copies", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Copies;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Copies", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Copies = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(333); any numeric meaning is left entirely to ocx.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(333)]
		public virtual string PDS_Scale {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Scale", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Scale;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Scale", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Scale = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(334), guarded the same way as its neighbours.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(334)]
		public virtual string PDS_Fit {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Fit", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Fit;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Fit", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Fit = value;
			}
		}
		/// <summary>
		/// String pass-through with DispId(335), spelled as it stands in the COM member name.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(335)]
		public virtual string PDS_Centre {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Centre", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Centre;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Centre", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Centre = value;
			}
		}
		/// <summary>
		/// A string property, not a method: assigning it only stores text in ocx through
		/// DispId(336) and performs no action in this wrapper.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(336)]
		public virtual string PDS_Print {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Print", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Print;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Print", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Print = value;
			}
		}
		/// <summary>
		/// Last of the PDS_ run, DispId(337); it too is a stored string rather than an operation.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(337)]
		public virtual string PDS_Cancel {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Cancel", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PDS_Cancel;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PDS_Cancel", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.PDS_Cancel = value;
			}
		}
		/// <summary>
		/// A read/write bool, unlike HasICCProfile below, which has a getter only.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(338)]
		public virtual bool KeepICCProfile {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("KeepICCProfile", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.KeepICCProfile;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("KeepICCProfile", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.KeepICCProfile = value;
			}
		}
		/// <summary>
		/// Read-only: with no set accessor, assigning it in C# is a compile-time error rather than
		/// a run-time exception.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(339)]
		public virtual bool HasICCProfile {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HasICCProfile", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HasICCProfile;
			}
		}
		/// <summary>
		/// Unlike its neighbours this property lacks Browsable(false), so it does appear in the
		/// property grid, yet the Hidden setting still keeps any value edited there out of
		/// generated code.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(341)]
		public virtual bool KeepTwainInterfaceOpen {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("KeepTwainInterfaceOpen", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.KeepTwainInterfaceOpen;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("KeepTwainInterfaceOpen", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.KeepTwainInterfaceOpen = value;
			}
		}
		/// <summary>
		/// Typed with the csXImage.TxTwainFileFormat enum, so the value crosses to ocx without
		/// conversion; an integer cast to this enum that matches none of its members is not
		/// rejected here.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(342)]
		public virtual csXImage.TxTwainFileFormat TwainFileFormat {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TwainFileFormat", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainFileFormat;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TwainFileFormat", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TwainFileFormat = value;
			}
		}
		/// <summary>
		/// Read-only bool, so callers can only query it; there is no way to set it through this
		/// wrapper.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(344)]
		public virtual bool TwainFileTransferSupported {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TwainFileTransferSupported", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainFileTransferSupported;
			}
		}
		/// <summary>
		/// Read-only string returned straight from ocx, which may be empty or null; no default is
		/// substituted.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(347)]
		public virtual string PostReturnFile {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PostReturnFile", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PostReturnFile;
			}
		}
		/// <summary>
		/// Enum pass-through in both directions, with the same lack of checking on undefined enum
		/// values as TwainFileFormat.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(348)]
		public virtual csXImage.TxAuthenticationType AuthenticationType {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AuthenticationType", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AuthenticationType;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AuthenticationType", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AuthenticationType = value;
			}
		}
		/// <summary>
		/// Read-only int taken straight from ocx; no range is enforced or cached here.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(350)]
		public virtual int PaletteSize {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("PaletteSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.PaletteSize;
			}
		}
		/// <summary>
		/// ComAliasName records the COM type as System.Int32 and the handle is returned as an int,
		/// not an IntPtr, so a caller that needs an IntPtr must convert it, for example with new
		/// IntPtr(value).
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(354)]
		[ComAliasName("System.Int32")]
		public virtual int HWnd {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HWnd", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HWnd;
			}
		}
		/// <summary>
		/// Read-only int computed by ocx; this wrapper does not derive it from other properties.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(356)]
		public virtual int BytesPerRow {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BytesPerRow", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.BytesPerRow;
			}
		}
		/// <summary>
		/// A read/write bool forwarded as is; the getter reports whatever ocx holds, not a value
		/// remembered here.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(357)]
		public virtual bool JPEGHigherSpeed {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("JPEGHigherSpeed", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.JPEGHigherSpeed;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("JPEGHigherSpeed", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.JPEGHigherSpeed = value;
			}
		}
		/// <summary>
		/// The int goes to ocx without bounds checking, so negative or very large values are passed
		/// through unchanged.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(359)]
		public virtual int DespeckleTol {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DespeckleTol", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DespeckleTol;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("DespeckleTol", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.DespeckleTol = value;
			}
		}
		/// <summary>
		/// ComAliasName marks the COM type as an unsigned 32-bit OLE color, which is why both
		/// accessors convert instead of passing the value straight through.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(360)]
		[ComAliasName("System.UInt32")]
		public virtual Color BackgroundColor {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BackgroundColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// GetColorFromOleColor turns the OLE integer into a Color; OLE colors store red in
				// the lowest byte, then green, then blue, so 0x000000FF comes back as opaque red.
				return AxHost.GetColorFromOleColor(this.ocx.BackgroundColor);
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("BackgroundColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				// GetOleColorFromColor keeps only red, green and blue: Color.FromArgb(128, 255, 0,
				// 0) is stored as 0x000000FF, so reading the property back yields opaque red, not
				// the half-transparent color that was assigned.
				this.ocx.BackgroundColor = AxHost.GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// Converted exactly like BackgroundColor, so the alpha of the assigned Color is discarded
		/// and only its RGB components, or a system-color code for a system color such as
		/// SystemColors.Window, reach ocx.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(361)]
		[ComAliasName("System.UInt32")]
		public virtual Color TransparentColor {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TransparentColor", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				// Each read converts anew from the OLE value held by ocx, so two reads return
				// equal Color values but not necessarily the same Color instance that was
				// assigned.
				return AxHost.GetColorFromOleColor(this.ocx.TransparentColor);
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TransparentColor", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TransparentColor = AxHost.GetOleColorFromColor(value);
			}
		}
		/// <summary>
		/// A plain int passed to ocx untouched; it is independent of the Color properties above,
		/// whose conversion drops alpha, and no 0 to 255 range is enforced here.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(362)]
		public virtual int ExtraAlphaValue {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ExtraAlphaValue", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.ExtraAlphaValue;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("ExtraAlphaValue", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.ExtraAlphaValue = value;
			}
		}
		/// <summary>
		/// Read-only bool from ocx, so alpha presence can only be queried here, never switched on
		/// or off.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(363)]
		public virtual bool HasAlpha {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HasAlpha", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HasAlpha;
			}
		}
		/// <summary>
		/// A read/write bool, in contrast to HasAlpha just above, which has no setter.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(364)]
		public virtual bool HasBackground {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HasBackground", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.HasBackground;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("HasBackground", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.HasBackground = value;
			}
		}
		/// <summary>
		/// A read/write bool forwarded to ocx with the usual guard on both accessors.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(367)]
		public virtual bool AlphaDisplayBackground {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AlphaDisplayBackground", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AlphaDisplayBackground;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("AlphaDisplayBackground", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AlphaDisplayBackground = value;
			}
		}
		/// <summary>
		/// The int is forwarded without range checking, so values outside whatever range ocx
		/// accepts are not caught here.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(370)]
		public virtual int TextTransparency {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextTransparency", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextTransparency;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextTransparency", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TextTransparency = value;
			}
		}
		/// <summary>
		/// The font name is passed as any string; nothing here checks that an installed font of
		/// that name exists.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(372)]
		public virtual string TextFontName {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextFontName", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextFontName;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextFontName", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TextFontName = value;
			}
		}
		/// <summary>
		/// The int size goes to ocx as is; zero or negative sizes are not rejected by this wrapper.
		/// </summary>
		[BrowsableAttribute(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(373)]
		public virtual int TextFontSize {
			get {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextFontSize", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TextFontSize;
			}
			set {
				if ((this.ocx == null)) {
					throw new AxHost.InvalidActiveXStateException("TextFontSize", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TextFontSize = value;
			}
		}
	}
	#endregion AxHost ImageBox wrapper
}
