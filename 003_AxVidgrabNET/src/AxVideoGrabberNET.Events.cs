/*
 * The control's events that the RaiseOnOn... methods raise, each stored in the handler field
 * AxVideoGrabberNET.cs holds for it, and the event data of six of them, written like those in
 * AxVideoGrabberNET.RaiseMethodsAndEventData.cs.
 */
namespace AxVidgrab_NET
{
	using System;
	using System.Runtime.CompilerServices;
	using System.Windows.Forms;

	public partial class AxVideoGrabberNET : AxHost
	{
		/// <summary>
		/// Custom add and remove accessors send subscriptions to the handler field instead of a
		/// compiler-generated backing field. MethodImplOptions.Synchronized makes each accessor
		/// hold a lock on this control instance for its whole body. Because of that lock, two
		/// threads subscribing at the same moment cannot interleave the read, combine and write of
		/// the field and lose a handler.
		/// </summary>
		public event EventHandler OnReinitializing
		{
			// The += builds a new combined delegate and stores it back in the field. Adding null
			// leaves the field unchanged. Adding the same handler twice makes it run twice on each
			// raise.
			[MethodImpl(MethodImplOptions.Synchronized)] add { reinitializingHandler += value; }
			// The -= takes off only the last matching occurrence. Removing a handler that is not
			// in the list changes nothing. Removing the only handler sets the field back to null,
			// so code that raises from the field has to treat null as having no subscribers.
			[MethodImpl(MethodImplOptions.Synchronized)] remove { reinitializingHandler -= value; }
		}

		/// <summary>
		/// OnResizeVideo is separate from OnResize further down. It has its own delegate type and
		/// its own field, so subscribing to one adds nothing to the other.
		/// </summary>
		public event IVideoGrabberNETEvents_OnResizeVideoEventHandler OnResizeVideo
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { resizeVideoHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { resizeVideoHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEventHandler OnTextOverlayScrollingCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { textOverlayScrollingCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { textOverlayScrollingCompletedHandler -= value; }
		}

		/// <summary>
		/// Every accessor in this file takes the same instance lock. Subscriptions to unrelated
		/// events, such as this one and OnLog, therefore still run one at a time.
		/// </summary>
		public event IVideoGrabberNETEvents_OnThreadSyncEventHandler OnThreadSync
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { threadSyncHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { threadSyncHandler -= value; }
		}

		/// <summary>
		/// Events typed as EventHandler take handlers of the form (object sender, EventArgs e) and
		/// carry no event-specific values. The events typed with IVideoGrabberNETEvents_ delegates
		/// use their own signatures instead.
		/// </summary>
		public event EventHandler OnTVChannelScanCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { tvChannelScanCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { tvChannelScanCompletedHandler -= value; }
		}

		/// <summary>
		/// Started and Completed are paired by name only. OnTVChannelScanStarted and
		/// OnTVChannelScanCompleted use unrelated delegate types and fields, so a handler for one
		/// cannot be attached to the other.
		/// </summary>
		public event IVideoGrabberNETEvents_OnTVChannelScanStartedEventHandler OnTVChannelScanStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { tvChannelScanStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { tvChannelScanStartedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnTVChannelSelectedEventHandler OnTVChannelSelected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { tvChannelSelectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { tvChannelSelectedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnVideoCompressionSettingsEventHandler OnVideoCompressionSettings
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { videoCompressionSettingsHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { videoCompressionSettingsHandler -= value; }
		}

		public event EventHandler OnVideoDeviceSelected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { videoDeviceSelectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { videoDeviceSelectedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEventHandler OnVideoFromBitmapsNextFrameNeeded
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { videoFromBitmapsNextFrameNeededHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { videoFromBitmapsNextFrameNeededHandler -= value; }
		}

		/// <summary>
		/// The field behind this event spells Dib in mixed case, while the event name uses DIB.
		/// Code that reads the field must use the field's own spelling.
		/// </summary>
		public event IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEventHandler OnFrameOverlayUsingDIB
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { frameOverlayUsingDibHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { frameOverlayUsingDibHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnFrameProgressEventHandler OnFrameProgress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { frameProgressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { frameProgressHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnFrameProgress2EventHandler OnFrameProgress2
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { frameProgress2Handler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { frameProgress2Handler -= value; }
		}

		public event EventHandler OnGraphBuilt
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { graphBuiltHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { graphBuiltHandler -= value; }
		}

		public event EventHandler OnInactive
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { inactiveHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { inactiveHandler -= value; }
		}

		public event EventHandler OnLastCommandCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { lastCommandCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { lastCommandCompletedHandler -= value; }
		}

		/// <summary>
		/// The new modifier is needed because Control, which AxHost derives from, declares a
		/// protected virtual OnKeyPress method. A non-method member hides every inherited method of
		/// the same name. Inside this class and its subclasses, the bare name OnKeyPress means this
		/// event, and the base method can be reached only as base.OnKeyPress. This event's field is
		/// also unrelated to Control's KeyPress event.
		/// </summary>
		public new event IVideoGrabberNETEvents_OnKeyPressEventHandler OnKeyPress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { keyPressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { keyPressHandler -= value; }
		}

		/// <summary>
		/// Subscribing never runs a handler. Handlers run only when the field is invoked, so
		/// attaching to OnLog has no effect until something raises it.
		/// </summary>
		public event IVideoGrabberNETEvents_OnLogEventHandler OnLog
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { logHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { logHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnMotionDetectedEventHandler OnMotionDetected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { motionDetectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { motionDetectedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnMotionNotDetectedEventHandler OnMotionNotDetected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { motionNotDetectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { motionNotDetectedHandler -= value; }
		}

		/// <summary>
		/// This event hides Control.OnMouseDown in the same way as OnKeyPress. OnMouseMove,
		/// OnMouseUp, OnMouseWheel, OnResize and OnClick below use new for the same reason.
		/// </summary>
		public new event IVideoGrabberNETEvents_OnMouseDownEventHandler OnMouseDown
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { mouseDownHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { mouseDownHandler -= value; }
		}

		public new event IVideoGrabberNETEvents_OnMouseMoveEventHandler OnMouseMove
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { mouseMoveHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { mouseMoveHandler -= value; }
		}

		public new event IVideoGrabberNETEvents_OnMouseUpEventHandler OnMouseUp
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { mouseUpHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { mouseUpHandler -= value; }
		}

		public new event IVideoGrabberNETEvents_OnMouseWheelEventHandler OnMouseWheel
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { mouseWheelHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { mouseWheelHandler -= value; }
		}

		/// <summary>
		/// Whether any handler is attached is visible only through the field. The event itself
		/// exposes no count of its subscribers.
		/// </summary>
		public event EventHandler OnNoVideoDevices
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { noVideoDevicesHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { noVideoDevicesHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnPlayerBufferingDataEventHandler OnPlayerBufferingData
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerBufferingDataHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerBufferingDataHandler -= value; }
		}

		public event EventHandler OnPlayerEndOfPlaylist
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerEndOfPlaylistHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerEndOfPlaylistHandler -= value; }
		}

		public event EventHandler OnPlayerEndOfStream
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerEndOfStreamHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerEndOfStreamHandler -= value; }
		}

		public event EventHandler OnPlayerOpened
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerOpenedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerOpenedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEventHandler OnPlayerUpdateTrackbarPosition
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerUpdateTrackbarPositionHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerUpdateTrackbarPositionHandler -= value; }
		}

		public event EventHandler OnPreviewStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { previewStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { previewStartedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnPlayerStateChangedEventHandler OnPlayerStateChanged
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { playerStateChangedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { playerStateChangedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnAuthenticationNeededEventHandler OnAuthenticationNeeded
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { authenticationNeededHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { authenticationNeededHandler -= value; }
		}

		/// <summary>
		/// Raising an event reads the field directly and does not pass through these accessors.
		/// Only subscribing and unsubscribing wait on the instance lock, never the invocation.
		/// </summary>
		public event IVideoGrabberNETEvents_OnRawAudioSampleEventHandler OnRawAudioSample
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { rawAudioSampleHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { rawAudioSampleHandler -= value; }
		}

		/// <summary>
		/// Unsubscribing during a raise does not stop a handler that is already in the invocation
		/// list being run. That is because += and -= replace the field with a new delegate rather
		/// than editing the old one.
		/// </summary>
		public event IVideoGrabberNETEvents_OnRawVideoSampleEventHandler OnRawVideoSample
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { rawVideoSampleHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { rawVideoSampleHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnRecordingCompletedEventHandler OnRecordingCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { recordingCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { recordingCompletedHandler -= value; }
		}

		public event EventHandler OnRecordingPaused
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { recordingPausedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { recordingPausedHandler -= value; }
		}

		public event EventHandler OnRecordingReadyToStart
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { recordingReadyToStartHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { recordingReadyToStartHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnRecordingStartedEventHandler OnRecordingStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { recordingStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { recordingStartedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnReencodingCompletedEventHandler OnReencodingCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { reencodingCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { reencodingCompletedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnReencodingProgressEventHandler OnReencodingProgress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { reencodingProgressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { reencodingProgressHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnReencodingStartedEventHandler OnReencodingStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { reencodingStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { reencodingStartedHandler -= value; }
		}

		/// <summary>
		/// This event hides Control.OnResize(EventArgs) by name. Subclass code that wants the base
		/// resize behaviour must call base.OnResize explicitly, because the bare name now refers to
		/// this event.
		/// </summary>
		public new event EventHandler OnResize
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { resizeHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { resizeHandler -= value; }
		}

		/// <summary>
		/// OnCanResize and OnConstrainedResize are independent of OnResize. Each has its own
		/// delegate type and field, so adding a handler to one does not register it on the others.
		/// </summary>
		public event IVideoGrabberNETEvents_OnCanResizeEventHandler OnCanResize
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { canResizeHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { canResizeHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnConstrainedResizeEventHandler OnConstrainedResize
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { constrainedResizeHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { constrainedResizeHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnAVIDurationUpdatedEventHandler OnAVIDurationUpdated
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { aviDurationUpdatedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { aviDurationUpdatedHandler -= value; }
		}

		public event EventHandler OnAudioDeviceSelected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { audioDeviceSelectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { audioDeviceSelectedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnAudioPeakEventHandler OnAudioPeak
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { audioPeakHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { audioPeakHandler -= value; }
		}

		public event EventHandler OnBacktimedFramesCountReached
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { backtimedFramesCountReachedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { backtimedFramesCountReachedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnBitmapsLoadingProgressEventHandler OnBitmapsLoadingProgress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { bitmapsLoadingProgressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { bitmapsLoadingProgressHandler -= value; }
		}

		/// <summary>
		/// This event hides Control.OnClick. OnDblClick below needs no new modifier because Control
		/// calls its method OnDoubleClick, so no inherited name collides.
		/// </summary>
		public new event EventHandler OnClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { clickHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { clickHandler -= value; }
		}

		public event EventHandler OnDblClick
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { dblClickHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { dblClickHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnClientConnectionEventHandler OnClientConnection
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { clientConnectionHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { clientConnectionHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnColorKeyChangeEventHandler OnColorKeyChange
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { colorKeyChangeHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { colorKeyChangeHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEventHandler OnCopyPreallocDataCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { copyPreallocDataCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { copyPreallocDataCompletedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCopyPreallocDataProgressEventHandler OnCopyPreallocDataProgress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { copyPreallocDataProgressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { copyPreallocDataProgressHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCopyPreallocDataStartedEventHandler OnCopyPreallocDataStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { copyPreallocDataStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { copyPreallocDataStartedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEventHandler OnCreatePreallocFileCompleted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { createPreallocFileCompletedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { createPreallocFileCompletedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCreatePreallocFileProgressEventHandler OnCreatePreallocFileProgress
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { createPreallocFileProgressHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { createPreallocFileProgressHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnCreatePreallocFileStartedEventHandler OnCreatePreallocFileStarted
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { createPreallocFileStartedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { createPreallocFileStartedHandler -= value; }
		}

		public event IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEventHandler OnDeviceArrivalOrRemoval
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { deviceArrivalOrRemovalHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { deviceArrivalOrRemovalHandler -= value; }
		}

		/// <summary>
		/// The three device events below are plain EventHandler events. Reconnecting, reconnected
		/// and lost cannot be told apart inside a single shared handler except by which event it
		/// was attached to.
		/// </summary>
		public event EventHandler OnDeviceLost
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { deviceLostHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { deviceLostHandler -= value; }
		}

		public event EventHandler OnDeviceReconnecting
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { deviceReconnectingHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { deviceReconnectingHandler -= value; }
		}

		public event EventHandler OnDeviceReconnected
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { deviceReconnectedHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { deviceReconnectedHandler -= value; }
		}

		/// <summary>
		/// This is the last accessor pair. To add another event, declare its handler field, add add
		/// and remove accessors marked Synchronized that apply += and -= to that field, and use new
		/// only when the name matches an inherited member.
		/// </summary>
		public event IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEventHandler OnDirectNetworkStreamingHostUrl
		{
			[MethodImpl(MethodImplOptions.Synchronized)] add { directNetworkStreamingHostUrlHandler += value; }
			[MethodImpl(MethodImplOptions.Synchronized)] remove { directNetworkStreamingHostUrlHandler -= value; }
		}
	}

    /// <summary>
    /// This event data class holds one public int. The constructor stores its argument without
    /// checks, so zero, negative and extreme values all pass through unchanged.
    /// </summary>
    public class IVideoGrabberNETEvents_OnDVCommandCompletedEvent
    {
        public int __MIDL_0012;

        public IVideoGrabberNETEvents_OnDVCommandCompletedEvent(int __MIDL_0012)
        {
            // The parameter shares the field's name, so the assignment must be written as
            // this.__MIDL_0012. Without this., the parameter would be assigned to itself and the
            // field would stay at 0.
            this.__MIDL_0012 = __MIDL_0012;
        }
    }

    /// <summary>
    /// All three fields are public and writable on a reference type. If the raiser keeps the
    /// instance, it can read back any value a handler wrote, selectWindow for example, after the
    /// invocation returns.
    /// </summary>
    public class IVideoGrabberNETEvents_OnEnumerateWindowsEvent
    {
        public string windowCaption;
        /// <summary>
        /// The window handle is held exactly as received in a 32-bit int. Any code that needs an
        /// IntPtr must convert it from this value.
        /// </summary>
        public int windowHandle;
        public bool selectWindow;

        /// <summary>
        /// Arguments are stored in declaration order. For example, ("Editor", 1234, false) gives
        /// windowCaption "Editor", windowHandle 1234 and selectWindow false, and a null caption is
        /// kept as null.
        /// </summary>
        public IVideoGrabberNETEvents_OnEnumerateWindowsEvent(string windowCaption, int windowHandle, bool selectWindow)
        {
            this.windowCaption = windowCaption;
            this.windowHandle = windowHandle;
            this.selectWindow = selectWindow;
        }
    }

    /// <summary>
    /// The index and the name are stored side by side, and nothing checks that they refer to the
    /// same filter. An index of -1 or a null name is kept exactly as given.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFilterSelectedEvent
    {
        public int selectedFilterIndex;
        public string selectedFilterName;

        public IVideoGrabberNETEvents_OnFilterSelectedEvent(int selectedFilterIndex, string selectedFilterName)
        {
            this.selectedFilterIndex = selectedFilterIndex;
            this.selectedFilterName = selectedFilterName;
        }
    }

    /// <summary>
    /// Five values are copied verbatim. For example, (0.04, 640, 480, 1920, h) gives sampleTime
    /// 0.04, width 640, height 480, stride 1920 and srcGDIBitmapHandle h. No code here checks that
    /// stride agrees with width.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameBitmapEvent
    {
        /// <summary>
        /// sampleTime is the only floating-point field in this class. Its unit is not set by this
        /// code.
        /// </summary>
        public double sampleTime;
        public int width;
        public int height;
        public int stride;
        /// <summary>
        /// The bitmap handle is kept as an int, the same as the other handle and address fields in
        /// this file.
        /// </summary>
        public int srcGDIBitmapHandle;

        public IVideoGrabberNETEvents_OnFrameBitmapEvent(double sampleTime, int width, int height, int stride, int srcGDIBitmapHandle)
        {
            this.sampleTime = sampleTime;
            this.width = width;
            this.height = height;
            this.stride = stride;
            this.srcGDIBitmapHandle = srcGDIBitmapHandle;
        }
    }

    /// <summary>
    /// Only the address and two dimensions travel with this event. The buffer length is not stored,
    /// so a reader has to work it out from width and height together with a pixel format that this
    /// object does not carry.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent
    {
        public int imageBufferAddress;
        public int width;
        public int height;

        /// <summary>
        /// The constructor assigns imageBufferAddress, width and height in parameter order and
        /// checks none of them. A zero address or zero dimensions are stored unchanged.
        /// </summary>
        public IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent(int imageBufferAddress, int width, int height)
        {
            this.imageBufferAddress = imageBufferAddress;
            this.width = width;
            this.height = height;
        }
    }

    /// <summary>
    /// This is the only event data class here that holds a device context value, kept as an int in
    /// dc next to sampleTime and __MIDL_0010.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent
    {
        public double sampleTime;
        public int dc;
        public int __MIDL_0010;

        /// <summary>
        /// The parameters are stored in the order sampleTime, dc, __MIDL_0010, each through this.
        /// because the parameters share the field names. Callers must pass them in that order,
        /// since no check tells the two int arguments apart.
        /// </summary>
        public IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent(double sampleTime, int dc, int __MIDL_0010)
        {
            this.sampleTime = sampleTime;
            this.dc = dc;
            this.__MIDL_0010 = __MIDL_0010;
        }
    }
}
