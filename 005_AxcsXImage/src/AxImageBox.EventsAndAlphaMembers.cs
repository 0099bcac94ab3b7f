/*
 * Exposes part of the hosted control's API and the wrapper's 11 events as members of AxImageBox.
 * Every property accessor and method first checks ocx, which AttachInterfaces sets, and throws
 * AxHost.InvalidActiveXStateException when it is null. That exception is named after the member
 * and records whether a get, a set or a method call failed. Otherwise the call is forwarded
 * unchanged, except that color results are converted from OLE colors. The event accessors only
 * change the private delegate fields that the RaiseOn methods invoke when the sink forwards a
 * control callback.
 */
namespace AxcsXImage
{
	using System;
	using System.ComponentModel;
	using System.Drawing;
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using System.Windows.Forms;

	using csXImage;

	public partial class AxImageBox : AxHost
	{
		/// <summary>
		/// This property is read-only because it has no setter. Browsable(false) keeps it out of
		/// the property grid, and the Hidden serialization setting keeps the designer from writing
		/// it into generated code. DispId gives the dispatch ID under which the member is exposed.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(434)]
		public virtual string DragDropFileName
		{
			// ocx is null before the control has been created and attached, or when attaching
			// failed. The PropertyGet kind lets the exception message say that reading the
			// property, not writing it, was attempted.
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("DragDropFileName", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.DragDropFileName;
			}
		}

		/// <summary>
		/// This is a read-only pass-through that returns whatever string the control currently
		/// holds. The wrapper does not cache it.
		/// </summary>
		[DispId(436)]
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual string FTPError
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FTPError", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FTPError;
			}
		}

		/// <summary>
		/// Unlike most members here, this property stays visible in the property grid. It is still
		/// hidden from serialization, so a value entered in the designer is not written into
		/// generated code.
		/// </summary>
		[DispId(439)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int FFO_Rating
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FFO_Rating", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FFO_Rating;
			}
			// The setter uses the PropertySet kind in its exception. The value is not
			// range-checked here and goes to the control exactly as given.
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FFO_Rating", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FFO_Rating = value;
			}
		}

		/// <summary>
		/// This property follows the same pattern as FFO_Rating: it is visible in the grid but not
		/// serialized. The wrapper keeps no link between the two values; any relation between them
		/// is left to the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(440)]
		public virtual int FFO_RatingPercent
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FFO_RatingPercent", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FFO_RatingPercent;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FFO_RatingPercent", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FFO_RatingPercent = value;
			}
		}

		/// <summary>
		/// The result is the control's own TxGraphicsFormat enum value, returned without any
		/// mapping.
		/// </summary>
		[DispId(441)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual TxGraphicsFormat OriginalFormat
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("OriginalFormat", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.OriginalFormat;
			}
		}

		/// <summary>
		/// This is a read-only string taken from the control on each call.
		/// </summary>
		[DispId(445)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual string Version
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.Version;
			}
		}

		/// <summary>
		/// This property is read-write and visible in the property grid, but not serialized.
		/// Setting it passes the bool straight to the control.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(446)]
		public virtual bool TwainUseNewDSM
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainUseNewDSM", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainUseNewDSM;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainUseNewDSM", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TwainUseNewDSM = value;
			}
		}

		/// <summary>
		/// This is a read-only flag, and the wrapper gives no way to assign it.
		/// </summary>
		[DispId(447)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual bool TwainDSM2x
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDSM2x", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainDSM2x;
			}
		}

		[DispId(448)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual bool TwainDevice2x
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDevice2x", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainDevice2x;
			}
		}

		[DispId(449)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual string TwainDeviceVersion
		{
			// This property throws before the control has been attached, just like the others.
			// Callers that read it early, for example in a form constructor, must expect
			// InvalidActiveXStateException.
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDeviceVersion", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainDeviceVersion;
			}
		}

		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(450)]
		[Browsable(false)]
		public virtual string TwainDSMPath
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDSMPath", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainDSMPath;
			}
		}

		[DispId(451)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual string TwainMICRString
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainMICRString", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainMICRString;
			}
		}

		/// <summary>
		/// This property is visible in the grid and read-write. The int goes to the control
		/// unchecked, so no valid range is enforced on this side.
		/// </summary>
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(452)]
		public virtual int TwainDefaultDevice
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDefaultDevice", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainDefaultDevice;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainDefaultDevice", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TwainDefaultDevice = value;
			}
		}

		/// <summary>
		/// This is a read-only count from the control. get_TwainResAllowedValue takes an int index,
		/// but the wrapper does not check that index against this count.
		/// </summary>
		[Browsable(false)]
		[DispId(453)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int TwainResCount
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainResCount", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainResCount;
			}
		}

		/// <summary>
		/// This property is read-write but hidden from both the grid and serialization. The mode
		/// number passes through unvalidated.
		/// </summary>
		[DispId(455)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual int TwainCallbackMode
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainCallbackMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.TwainCallbackMode;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("TwainCallbackMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.TwainCallbackMode = value;
			}
		}

		/// <summary>
		/// The bool is forwarded in both directions with no local copy, so a read always reflects
		/// the control's current value.
		/// </summary>
		[DispId(457)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[Browsable(false)]
		public virtual bool KeepExifThumbnail
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("KeepExifThumbnail", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.KeepExifThumbnail;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("KeepExifThumbnail", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.KeepExifThumbnail = value;
			}
		}

		/// <summary>
		/// The value is exposed as an int and passed through unchanged in both directions, with no
		/// IntPtr conversion.
		/// </summary>
		[Browsable(false)]
		[DispId(463)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		public virtual int AlphaHDC
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("AlphaHDC", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.AlphaHDC;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("AlphaHDC", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.AlphaHDC = value;
			}
		}

		/// <summary>
		/// This is a read-write flag hidden from the grid and from serialization.
		/// </summary>
		[Browsable(false)]
		[DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
		[DispId(464)]
		public virtual bool FTPPassiveMode
		{
			get
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FTPPassiveMode", AxHost.ActiveXInvokeKind.PropertyGet);
				}
				return this.ocx.FTPPassiveMode;
			}
			set
			{
				if (this.ocx == null)
				{
					throw new AxHost.InvalidActiveXStateException("FTPPassiveMode", AxHost.ActiveXInvokeKind.PropertySet);
				}
				this.ocx.FTPPassiveMode = value;
			}
		}

		/// <summary>
		/// This is the method form of an indexed value, so its guard reports MethodInvoke rather
		/// than PropertyGet. The index is handed to the control without a bounds check.
		/// </summary>
		public virtual double get_TwainResAllowedValue(int index)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_TwainResAllowedValue", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_TwainResAllowedValue(index);
		}

		/// <summary>
		/// Each event accessor only combines or removes delegates on its backing field; nothing is
		/// forwarded to the control at subscribe time. If CreateSink failed, subscribing still
		/// succeeds, but the handler is never called.
		/// </summary>
		public event IImageBoxEvents_OnMouseMoveEventHandler OnMouseMove
		{
			// Synchronized makes the instance accessor lock on the AxImageBox itself. Two threads
			// adding or removing handlers at once therefore cannot lose an update. The RaiseOn
			// methods do not take this lock; they rely on reading the field once.
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onMouseMove += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onMouseMove -= value;
			}
		}

		public event IImageBoxEvents_OnMouseUpEventHandler OnMouseUp
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onMouseUp += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onMouseUp -= value;
			}
		}

		public event IImageBoxEvents_OnMouseDownEventHandler OnMouseDown
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onMouseDown += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onMouseDown -= value;
			}
		}

		/// <summary>
		/// The events with no data use the standard EventHandler and receive EventArgs.Empty from
		/// the sink.
		/// </summary>
		public event EventHandler OnClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onClick += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onClick -= value;
			}
		}

		public event EventHandler OnDblClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onDblClick += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onDblClick -= value;
			}
		}

		public event EventHandler OnScroll
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onScroll += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onScroll -= value;
			}
		}

		public event EventHandler OnAcquire
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onAcquire += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onAcquire -= value;
			}
		}

		public event EventHandler OnAcquireCancel
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onAcquireCancel += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onAcquireCancel -= value;
			}
		}

		public event EventHandler OnAcquireFinish
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onAcquireFinish += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onAcquireFinish -= value;
			}
		}

		public event EventHandler OnDragDrop
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onDragDrop += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onDragDrop -= value;
			}
		}

		public event EventHandler OnStartDragDrop
		{
			[MethodImpl(MethodImplOptions.Synchronized)]
			add
			{
				this.onStartDragDrop += value;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			remove
			{
				this.onStartDragDrop -= value;
			}
		}

		/// <summary>
		/// This method throws MethodInvoke when ocx is null; otherwise it forwards with no
		/// arguments.
		/// </summary>
		public virtual void UnloadTwainDevice()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("UnloadTwainDevice", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.UnloadTwainDevice();
		}

		/// <summary>
		/// The input is typed as object and passed to the control with no type check or conversion
		/// in the wrapper. The returned count is the control's.
		/// </summary>
		public virtual int ImageCountBinary2(object oLEInput)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ImageCountBinary2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.ImageCountBinary2(oLEInput);
		}

		/// <summary>
		/// The int argument goes to the control unchanged.
		/// </summary>
		public virtual void NewAlpha(int value)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("NewAlpha", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.NewAlpha(value);
		}

		public virtual void SaveAlphaAsBMP(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SaveAlphaAsBMP", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.SaveAlphaAsBMP(fileName);
		}

		public virtual void LoadAlphaAsBMP(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("LoadAlphaAsBMP", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.LoadAlphaAsBMP(fileName);
		}

		/// <summary>
		/// This getter and set_AlphaPixel form a getter/setter pair written as methods. x and y are
		/// not range-checked here.
		/// </summary>
		public virtual int get_AlphaPixel(int x, int y)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_AlphaPixel", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_AlphaPixel(x, y);
		}

		/// <summary>
		/// The pixel value is forwarded as an int, together with x and y, exactly as given.
		/// </summary>
		public virtual void set_AlphaPixel(int x, int y, int value)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_AlphaPixel", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.set_AlphaPixel(x, y, value);
		}

		public virtual void AlphaText(int x, int y, string textString)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AlphaText", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.AlphaText(x, y, textString);
		}

		/// <summary>
		/// The color is taken as a raw uint, not as a System.Drawing.Color. The three signed deltas
		/// pass through unchanged.
		/// </summary>
		public virtual void CombineColors(uint color, int deltaRed, int deltaGreen, int deltaBlue)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CombineColors", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.CombineColors(color, deltaRed, deltaGreen, deltaBlue);
		}

		public virtual void AcquireMultiFile(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AcquireMultiFile", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.AcquireMultiFile(fileName);
		}

		public virtual void DeleteTrailingData(string fileName)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DeleteTrailingData", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DeleteTrailingData(fileName);
		}

		public virtual void DragDropCancel()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DragDropCancel", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.DragDropCancel();
		}

		/// <summary>
		/// The bool result comes straight from the control. The wrapper does not read FTPError
		/// itself, so a caller who wants the failure text must read that property after a false
		/// result.
		/// </summary>
		public virtual bool FTPImage(string fileName, string hostName, TxGraphicsFormat fileType)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FTPImage", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.FTPImage(fileName, hostName, fileType);
		}

		public virtual bool SelectTwainDeviceByName(string name)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("SelectTwainDeviceByName", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.SelectTwainDeviceByName(name);
		}

		public virtual void XMPClear()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("XMPClear", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.XMPClear();
		}

		/// <summary>
		/// Both out values are produced by the control. When ocx is null the method throws before
		/// either is assigned, so the caller cannot use them after catching the exception.
		/// </summary>
		public virtual void ConvertEventXY(int x, int y, out int xImage, out int yImage)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ConvertEventXY", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ConvertEventXY(x, y, out xImage, out yImage);
		}

		/// <summary>
		/// The input object is forwarded without inspection, the same way as in ImageCountBinary2.
		/// </summary>
		public virtual void ReadBinary2(object oLEInput)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ReadBinary2", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ReadBinary2(oLEInput);
		}

		/// <summary>
		/// The scene members below work on an index-based list held by the control. The wrapper
		/// forwards the indices and strings and keeps no copy.
		/// </summary>
		public virtual void FFO_SceneClear()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SceneClear", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SceneClear();
		}

		public virtual void FFO_SceneInsert(int index, string scene)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SceneInsert", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SceneInsert(index, scene);
		}

		/// <summary>
		/// This getter and set_FFO_SubjectCode are the method forms of an indexed value. Both
		/// forward the index without checking it.
		/// </summary>
		public virtual string get_FFO_SubjectCode(int index)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_FFO_SubjectCode", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_FFO_SubjectCode(index);
		}

		public virtual void set_FFO_SubjectCode(int index, string value)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_FFO_SubjectCode", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.set_FFO_SubjectCode(index, value);
		}

		/// <summary>
		/// The returned int is whatever the control reports for the added code. The wrapper does
		/// not compute or check it.
		/// </summary>
		public virtual int FFO_SubjectCodeAdd(string code)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SubjectCodeAdd", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.FFO_SubjectCodeAdd(code);
		}

		public virtual void FFO_SubjectCodeDelete(int index)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SubjectCodeDelete", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SubjectCodeDelete(index);
		}

		public virtual void FFO_SubjectCodeClear()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SubjectCodeClear", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SubjectCodeClear();
		}

		public virtual void FFO_SubjectCodeInsert(int index, string code)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SubjectCodeInsert", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SubjectCodeInsert(index, code);
		}

		/// <summary>
		/// This method forwards with no arguments and returns nothing, so any result stays inside
		/// the control.
		/// </summary>
		public virtual void Deskew()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("Deskew", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.Deskew();
		}

		/// <summary>
		/// Unlike Deskew and AutoCrop, this method returns the control's bool result.
		/// </summary>
		public virtual bool DetectBorder()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("DetectBorder", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.DetectBorder();
		}

		public virtual void AutoCrop()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("AutoCrop", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.AutoCrop();
		}

		public virtual string get_FFO_Scene(int index)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("get_FFO_Scene", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.get_FFO_Scene(index);
		}

		public virtual void set_FFO_Scene(int index, string value)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("set_FFO_Scene", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.set_FFO_Scene(index, value);
		}

		public virtual int FFO_SceneAdd(string scene)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SceneAdd", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.FFO_SceneAdd(scene);
		}

		public virtual void FFO_SceneDelete(int index)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("FFO_SceneDelete", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.FFO_SceneDelete(index);
		}

		public virtual void ClearAlpha()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("ClearAlpha", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.ClearAlpha();
		}

		public virtual void CombineAlphaWithBG()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("CombineAlphaWithBG", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.CombineAlphaWithBG();
		}

		/// <summary>
		/// This method returns the control's bool result unchanged. WritePDFDialog below follows
		/// the same pattern.
		/// </summary>
		public virtual bool WriteTIFDialog()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("WriteTIFDialog", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.WriteTIFDialog();
		}

		public virtual bool WritePDFDialog()
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("WritePDFDialog", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.WritePDFDialog();
		}

		/// <summary>
		/// AxHost.GetColorFromOleColor turns the control's OLE color, laid out as 0x00BBGGRR, into
		/// a Color. For example, 0x000000FF becomes pure red, Color.FromArgb(255, 0, 0).
		/// </summary>
		public virtual Color GetPixelColor(int x, int y)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("GetPixelColor", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(this.ocx.GetPixelColor(x, y));
		}

		public virtual void HLSAdjust(double hue, double lightness, double saturation)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("HLSAdjust", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			this.ocx.HLSAdjust(hue, lightness, saturation);
		}

		/// <summary>
		/// The control returns an OLE color, which is converted to a Color here in the same way as
		/// GetPixelColor's result. For example, an OLE value of 0x0000FF00 comes back as green (0,
		/// 255, 0).
		/// </summary>
		public virtual Color HLSToRGB(double hue, double lightness, double saturation)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("HLSToRGB", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return AxHost.GetColorFromOleColor(this.ocx.HLSToRGB(hue, lightness, saturation));
		}

		/// <summary>
		/// Unlike the two Color-returning methods, the three RGBTo methods take the color as a raw
		/// uint and forward it unconverted. A System.Drawing.Color must be turned into the OLE form
		/// first, for example with ColorTranslator.ToOle cast to uint.
		/// </summary>
		public virtual double RGBToHue(uint color)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RGBToHue", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RGBToHue(color);
		}

		public virtual double RGBToLightness(uint color)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RGBToLightness", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RGBToLightness(color);
		}

		public virtual double RGBToSaturation(uint color)
		{
			if (this.ocx == null)
			{
				throw new AxHost.InvalidActiveXStateException("RGBToSaturation", AxHost.ActiveXInvokeKind.MethodInvoke);
			}
			return this.ocx.RGBToSaturation(color);
		}
	}
}
