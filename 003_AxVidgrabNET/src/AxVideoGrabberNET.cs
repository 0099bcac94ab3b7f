/*
 * Hosts a COM video grabber control on a Windows Forms surface and presents a set of its
 * properties to callers as ordinary .NET properties. The constructor gives AxHost the control's
 * class id and registers the about-box callback. Every property then reads or writes through the
 * single ocx reference. Each accessor first checks that ocx is non-null and otherwise throws
 * InvalidActiveXStateException naming the property and whether a get or a set was attempted, so no
 * call reaches the control before it is attached. Nothing is cached or validated here: each read
 * is a fresh call into the control and each write is passed on unchanged.
 */
using System;
using System.ComponentModel;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxVidgrab_NET
{
	/// <summary>
	/// Windows Forms host for the video grabber ActiveX control.
	/// </summary>
	[DesignTimeVisible(true)]
	[AxHost.Clsid("{e5bae608-7264-462b-93d6-6b4d73de9f91}")]
	public partial class AxVideoGrabberNET : AxHost
	{
		/// <summary>
		/// The control's interface. Every property below dereferences it and treats null as "not
		/// available", throwing rather than returning a default value.
		/// </summary>
		private Vidgrab_NET.IVideoGrabberNET ocx;
		private AxVideoGrabberNETEventMulticaster eventMulticaster;
		/// <summary>
		/// AxHost.ConnectionPointCookie ties a sink object to one of the COM control's connection
		/// points, and its Disconnect method releases that link again.
		/// </summary>
		private AxHost.ConnectionPointCookie cookie;

		/// <summary>
		/// One handler field per control event. Fields typed EventHandler take the standard sender
		/// and EventArgs pair, and the rest take the sender and the event's data object; the notes
		/// below describe the control's own event parameters (its delegates in Vidgrab_NET).
		/// </summary>
		private EventHandler reinitializingHandler;
		/// <summary>
		/// The delegate carries the new width and height as two plain ints rather than a Size.
		/// </summary>
		private IVideoGrabberNETEvents_OnResizeVideoEventHandler resizeVideoHandler;
		private IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEventHandler textOverlayScrollingCompletedHandler;
		private IVideoGrabberNETEvents_OnThreadSyncEventHandler threadSyncHandler;
		private EventHandler tvChannelScanCompletedHandler;
		private IVideoGrabberNETEvents_OnTVChannelScanStartedEventHandler tvChannelScanStartedHandler;
		private IVideoGrabberNETEvents_OnTVChannelSelectedEventHandler tvChannelSelectedHandler;
		private IVideoGrabberNETEvents_OnVideoCompressionSettingsEventHandler videoCompressionSettingsHandler;
		private EventHandler videoDeviceSelectedHandler;
		/// <summary>
		/// This delegate takes newFileName and success by ref, so a handler answers the control by
		/// assigning to them rather than by returning a value.
		/// </summary>
		private IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEventHandler videoFromBitmapsNextFrameNeededHandler;
		private IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler frameOverlayUsingDibHandler;
		/// <summary>
		/// Both frame progress delegates pass cancelGrabbing by ref, so a handler can set it to
		/// true to ask for the operation to stop. FrameProgress2 adds an elapsed-milliseconds value
		/// before that flag.
		/// </summary>
		private IVideoGrabberNETEvents_OnFrameProgressEventHandler frameProgressHandler;
		private IVideoGrabberNETEvents_OnFrameProgress2EventHandler frameProgress2Handler;
		private EventHandler graphBuiltHandler;
		private EventHandler inactiveHandler;
		private EventHandler lastCommandCompletedHandler;
		private IVideoGrabberNETEvents_OnKeyPressEventHandler keyPressHandler;
		/// <summary>
		/// The log delegate receives the text plus showMessageBox by ref, which lets a handler
		/// change that flag before the control acts on it.
		/// </summary>
		private IVideoGrabberNETEvents_OnLogEventHandler logHandler;
		private IVideoGrabberNETEvents_OnMotionDetectedEventHandler motionDetectedHandler;
		private IVideoGrabberNETEvents_OnMotionNotDetectedEventHandler motionNotDetectedHandler;
		private IVideoGrabberNETEvents_OnMouseDownEventHandler mouseDownHandler;
		private IVideoGrabberNETEvents_OnMouseMoveEventHandler mouseMoveHandler;
		private IVideoGrabberNETEvents_OnMouseUpEventHandler mouseUpHandler;
		private IVideoGrabberNETEvents_OnMouseWheelEventHandler mouseWheelHandler;
		private EventHandler noVideoDevicesHandler;
		private IVideoGrabberNETEvents_OnPlayerBufferingDataEventHandler playerBufferingDataHandler;
		private EventHandler playerEndOfPlaylistHandler;
		private EventHandler playerEndOfStreamHandler;
		private EventHandler playerOpenedHandler;
		/// <summary>
		/// newValue arrives by ref, so a handler may replace the trackbar position it was given.
		/// </summary>
		private IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEventHandler playerUpdateTrackbarPositionHandler;
		private EventHandler previewStartedHandler;
		private IVideoGrabberNETEvents_OnPlayerStateChangedEventHandler playerStateChangedHandler;
		/// <summary>
		/// host and realm come in by value, while username, password and cancel are ref parameters
		/// that a handler fills in or sets.
		/// </summary>
		private IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler authenticationNeededHandler;
		private IVideoGrabberNETEvents_OnRawAudioSampleEventHandler rawAudioSampleHandler;
		private IVideoGrabberNETEvents_OnRawVideoSampleEventHandler rawVideoSampleHandler;
		/// <summary>
		/// The completion delegate takes seven values in a fixed order: filename, three durations
		/// as double, then the recorded frame count, dropped frame count and frameBytes as int.
		/// </summary>
		private IVideoGrabberNETEvents_OnRecordingCompletedEventHandler recordingCompletedHandler;
		private EventHandler recordingPausedHandler;
		private EventHandler recordingReadyToStartHandler;
		private IVideoGrabberNETEvents_OnRecordingStartedEventHandler recordingStartedHandler;
		private IVideoGrabberNETEvents_OnReencodingCompletedEventHandler reencodingCompletedHandler;
		/// <summary>
		/// The reencoding progress delegate ends with cancelReencoding by ref, after seven progress
		/// values, so a handler can stop the job from inside the callback.
		/// </summary>
		private IVideoGrabberNETEvents_OnReencodingProgressEventHandler reencodingProgressHandler;
		private IVideoGrabberNETEvents_OnReencodingStartedEventHandler reencodingStartedHandler;
		private EventHandler resizeHandler;
		private IVideoGrabberNETEvents_OnCanResizeEventHandler canResizeHandler;
		private IVideoGrabberNETEvents_OnConstrainedResizeEventHandler constrainedResizeHandler;
		private IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler aviDurationUpdatedHandler;
		private EventHandler audioDeviceSelectedHandler;
		private IVideoGrabberNETEvents_OnAudioPeakEventHandler audioPeakHandler;
		private EventHandler backtimedFramesCountReachedHandler;
		/// <summary>
		/// loadedCount and totalCount arrive with cancelLoadingBitmaps by ref. For example, 30 of
		/// 120 means a quarter of the bitmaps are loaded when the handler runs.
		/// </summary>
		private IVideoGrabberNETEvents_OnBitmapsLoadingProgressEventHandler bitmapsLoadingProgressHandler;
		private EventHandler clickHandler;
		private EventHandler dblClickHandler;
		private IVideoGrabberNETEvents_OnClientConnectionEventHandler clientConnectionHandler;
		private IVideoGrabberNETEvents_OnColorKeyChangeEventHandler colorKeyChangeHandler;
		private IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEventHandler copyPreallocDataCompletedHandler;
		private IVideoGrabberNETEvents_OnCopyPreallocDataProgressEventHandler copyPreallocDataProgressHandler;
		/// <summary>
		/// The prealloc delegates differ in shape: copy-started has only a ref cancel flag,
		/// create-progress has byte counts plus a ref cancel flag, and create-started has a
		/// filename plus a ref cancel flag.
		/// </summary>
		private IVideoGrabberNETEvents_OnCopyPreallocDataStartedEventHandler copyPreallocDataStartedHandler;
		private IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler createPreallocFileCompletedHandler;
		private IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler createPreallocFileProgressHandler;
		private IVideoGrabberNETEvents_OnCreatePreallocFileStartedEventHandler createPreallocFileStartedHandler;
		private IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEventHandler deviceArrivalOrRemovalHandler;
		private EventHandler deviceLostHandler;
		private EventHandler deviceReconnectingHandler;
		private EventHandler deviceReconnectedHandler;
		private IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEventHandler directNetworkStreamingHostUrlHandler;
		private EventHandler diskFullHandler;
		private IVideoGrabberNETEvents_OnDVDiscontinuityEventHandler dvDiscontinuityHandler;
		private IVideoGrabberNETEvents_OnDVCommandCompletedEventHandler dvCommandCompletedHandler;
		/// <summary>
		/// selectWindow is passed by ref for each enumerated caption and handle pair, so a handler
		/// picks a window by setting it to true.
		/// </summary>
		private IVideoGrabberNETEvents_OnEnumerateWindowsEventHandler enumerateWindowsHandler;
		private IVideoGrabberNETEvents_OnFilterSelectedEventHandler filterSelectedHandler;
		private EventHandler firstFrameReceivedHandler;
		private IVideoGrabberNETEvents_OnFrameBitmapEventHandler frameBitmapHandler;
		private IVideoGrabberNETEvents_OnFrameCaptureCompletedEventHandler frameCaptureCompletedHandler;
		private IVideoGrabberNETEvents_OnFrameOverlayUsingDCEventHandler frameOverlayUsingDcHandler;

		/// <summary>
		/// Passes the class id string to AxHost, which uses it to create the control. It is the
		/// same GUID as the Clsid attribute on the class.
		/// </summary>
		public AxVideoGrabberNET()
			: base("e5bae608-7264-462b-93d6-6b4d73de9f91")
		{
			// Registers AboutBox as the callback that AxHost runs when its about box is requested,
			// for example through ShowAboutBox.
			SetAboutBoxDelegate(new AboutBoxDelegate(AboutBox));
		}

		/// <summary>
		/// Browsable(false) hides the property from the property grid, and Hidden keeps the
		/// designer from writing it into generated code, so its value is only ever read at run
		/// time. DispId is the dispatch id of the matching control member, and the ids run in order
		/// from 578 to 618 down the class.
		/// </summary>
		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(578)]
		public virtual string AnalogVideoStandards
		{
			get
			{
				// This guard is repeated in every accessor. With no control attached, the call
				// fails with InvalidActiveXStateException carrying the property name and
				// PropertyGet instead of a NullReferenceException.
				if (ocx == null)
					throw new InvalidActiveXStateException("AnalogVideoStandards", ActiveXInvokeKind.PropertyGet);
				// The string is returned exactly as the control supplies it. No splitting,
				// trimming or null substitution happens here.
				return ocx.AnalogVideoStandards;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(579)]
		public virtual int AnalogVideoStandardsCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AnalogVideoStandardsCount", ActiveXInvokeKind.PropertyGet);
				// The count comes from a separate call than AnalogVideoStandards, so the string
				// and the number are read at two different moments. Read them back to back when
				// pairing them.
				return ocx.AnalogVideoStandardsCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(580)]
		public virtual string ASFProfiles
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("ASFProfiles", ActiveXInvokeKind.PropertyGet);
				// This list string has a matching count in ASFProfilesCount, and the two are
				// fetched independently.
				return ocx.ASFProfiles;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(581)]
		public virtual int ASFProfilesCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("ASFProfilesCount", ActiveXInvokeKind.PropertyGet);
				return ocx.ASFProfilesCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(582)]
		public virtual int AudioBalance
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioBalance", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioBalance;
			}
			set
			{
				// Setters report PropertySet in the exception, so the failure shows that a write
				// was attempted. The value goes through with no range check, so any limit is
				// applied by the control alone.
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioBalance", ActiveXInvokeKind.PropertySet);
				ocx.AudioBalance = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(583)]
		public virtual string AudioCompressorName
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioCompressorName", ActiveXInvokeKind.PropertyGet);
				// This property is read-only here, because there is no setter to choose a
				// compressor through it. Only the current name can be observed.
				return ocx.AudioCompressorName;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(584)]
		public virtual string AudioCompressors
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioCompressors", ActiveXInvokeKind.PropertyGet);
				// The compressor list and AudioCompressorsCount are two separate control calls,
				// like the other list and count pairs.
				return ocx.AudioCompressors;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(585)]
		public virtual int AudioCompressorsCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioCompressorsCount", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioCompressorsCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(586)]
		public virtual int AudioInputBalance
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputBalance", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioInputBalance;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputBalance", ActiveXInvokeKind.PropertySet);
				// The balance value is handed over unchanged. A later read returns the control's
				// current value, because this class keeps no copy of it.
				ocx.AudioInputBalance = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(587)]
		public virtual int AudioInputLevel
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputLevel", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioInputLevel;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputLevel", ActiveXInvokeKind.PropertySet);
				// The input level is written straight through. Reading AudioInputLevel afterwards
				// queries the control again rather than echoing the value set here.
				ocx.AudioInputLevel = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(588)]
		public virtual bool AudioInputMono
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputMono", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioInputMono;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputMono", ActiveXInvokeKind.PropertySet);
				// The bool is passed through as is, and switching between mono and stereo input is
				// left entirely to the control.
				ocx.AudioInputMono = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(589)]
		public virtual string AudioInputs
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputs", ActiveXInvokeKind.PropertyGet);
				// The list of audio inputs is paired with AudioInputsCount.
				return ocx.AudioInputs;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(590)]
		public virtual int AudioInputsCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioInputsCount", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioInputsCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(591)]
		public virtual string AudioDeviceName
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioDeviceName", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioDeviceName;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(592)]
		public virtual string AudioDevices
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioDevices", ActiveXInvokeKind.PropertyGet);
				// The device list is paired with AudioDevicesCount, and AudioDeviceName reports
				// the current one as a separate string.
				return ocx.AudioDevices;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(593)]
		public virtual int AudioDevicesCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioDevicesCount", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioDevicesCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(594)]
		public virtual string AudioFormats
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioFormats", ActiveXInvokeKind.PropertyGet);
				// Unlike the other lists, AudioFormats has no companion count property in this
				// class.
				return ocx.AudioFormats;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(595)]
		public virtual string AudioRendererName
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioRendererName", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioRendererName;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(596)]
		public virtual string AudioRenderers
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioRenderers", ActiveXInvokeKind.PropertyGet);
				// The renderer list is paired with AudioRenderersCount, and AudioRendererName
				// gives the current renderer.
				return ocx.AudioRenderers;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(597)]
		public virtual int AudioRenderersCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioRenderersCount", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioRenderersCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(598)]
		public virtual int AudioVolume
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioVolume", ActiveXInvokeKind.PropertyGet);
				return ocx.AudioVolume;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("AudioVolume", ActiveXInvokeKind.PropertySet);
				// The volume goes to the control with no clamping here, and the getter reads it
				// back from the control each time.
				ocx.AudioVolume = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(599)]
		public virtual int BufferCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("BufferCount", ActiveXInvokeKind.PropertyGet);
				return ocx.BufferCount;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("BufferCount", ActiveXInvokeKind.PropertySet);
				// BufferCount is read and written through the control, and this wrapper keeps no
				// local copy of it.
				ocx.BufferCount = value;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(600)]
		public virtual bool Busy
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Busy", ActiveXInvokeKind.PropertyGet);
				// Busy is queried fresh on every read, so polling it in a loop makes one COM call
				// per iteration.
				return ocx.Busy;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(601)]
		public virtual double RecordingDuration
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("RecordingDuration", ActiveXInvokeKind.PropertyGet);
				// RecordingDuration is a double taken from the control at the moment of the call,
				// so two reads during recording can differ.
				return ocx.RecordingDuration;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(602)]
		public virtual string RecordingFourCC
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("RecordingFourCC", ActiveXInvokeKind.PropertyGet);
				// The four-character code comes back as a string, exactly as the control formats
				// it.
				return ocx.RecordingFourCC;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(603)]
		public virtual int Cropping_YMax
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Cropping_YMax", ActiveXInvokeKind.PropertyGet);
				// Both cropping limits are read-only here and are fetched one at a time, so
				// reading X and Y together takes two calls.
				return ocx.Cropping_YMax;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(604)]
		public virtual int Cropping_XMax
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Cropping_XMax", ActiveXInvokeKind.PropertyGet);
				return ocx.Cropping_XMax;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(605)]
		public virtual double CurrentFrameRate
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("CurrentFrameRate", ActiveXInvokeKind.PropertyGet);
				// CurrentFrameRate is a double computed by the control. Each read reflects its
				// value at that instant.
				return ocx.CurrentFrameRate;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(606)]
		public virtual Vidgrab_NET.TxCurrentState CurrentState
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("CurrentState", ActiveXInvokeKind.PropertyGet);
				// The result is an enum from the Vidgrab_NET namespace, and its members are
				// defined there rather than here.
				return ocx.CurrentState;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(607)]
		public virtual double DeliveredFrames
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DeliveredFrames", ActiveXInvokeKind.PropertyGet);
				// DeliveredFrames is a double while DroppedFrames is an int. Combining them
				// promotes the int, for example 5 + 995.0 gives 1000.0.
				return ocx.DeliveredFrames;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(608)]
		public virtual string DirectShowFilters
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DirectShowFilters", ActiveXInvokeKind.PropertyGet);
				// The filter list is paired with DirectShowFiltersCount, and the two are fetched
				// independently.
				return ocx.DirectShowFilters;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(609)]
		public virtual int DirectShowFiltersCount
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DirectShowFiltersCount", ActiveXInvokeKind.PropertyGet);
				return ocx.DirectShowFiltersCount;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(610)]
		public virtual int Display_VideoHeight
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Display_VideoHeight", ActiveXInvokeKind.PropertyGet);
				// Display height and width are separate int reads, so a resize between the two
				// calls can yield a mixed pair.
				return ocx.Display_VideoHeight;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(611)]
		public virtual int Display_VideoWidth
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Display_VideoWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.Display_VideoWidth;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(612)]
		public virtual int Display_VideoWindowHandle
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("Display_VideoWindowHandle", ActiveXInvokeKind.PropertyGet);
				// The window handle comes back as an int. new IntPtr(value) turns it into the form
				// that Windows Forms APIs such as Control.FromHandle accept.
				return ocx.Display_VideoWindowHandle;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(613)]
		public virtual int DualDisplay_VideoWindowHandle
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DualDisplay_VideoWindowHandle", ActiveXInvokeKind.PropertyGet);
				// The second display's handle is also an int and converts the same way through new
				// IntPtr(value).
				return ocx.DualDisplay_VideoWindowHandle;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(614)]
		public virtual int DroppedFrames
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DroppedFrames", ActiveXInvokeKind.PropertyGet);
				return ocx.DroppedFrames;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(615)]
		public virtual int DualDisplay_VideoHeight
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DualDisplay_VideoHeight", ActiveXInvokeKind.PropertyGet);
				// The second display's height and width, like the main display's, come from two
				// independent calls.
				return ocx.DualDisplay_VideoHeight;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(616)]
		public virtual int DualDisplay_VideoWidth
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("DualDisplay_VideoWidth", ActiveXInvokeKind.PropertyGet);
				return ocx.DualDisplay_VideoWidth;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(617)]
		public virtual Vidgrab_NET.TxFrameGrabberRGBFormat FrameGrabberCurrentRGBFormat
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("FrameGrabberCurrentRGBFormat", ActiveXInvokeKind.PropertyGet);
				// This enum value is read-only here, and its members are defined in the
				// Vidgrab_NET namespace.
				return ocx.FrameGrabberCurrentRGBFormat;
			}
		}

		[Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(618)]
		public virtual bool HoldRecording
		{
			get
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("HoldRecording", ActiveXInvokeKind.PropertyGet);
				// HoldRecording is read from the control on every access, so it reflects any
				// change the control makes itself.
				return ocx.HoldRecording;
			}
			set
			{
				if (ocx == null)
					throw new InvalidActiveXStateException("HoldRecording", ActiveXInvokeKind.PropertySet);
				// The flag is passed to the control unchanged, and any effect on an active
				// recording happens inside the control.
				ocx.HoldRecording = value;
			}
		}
	}
}
