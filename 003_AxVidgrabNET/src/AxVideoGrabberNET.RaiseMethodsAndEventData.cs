/*
 * Relays notifications from a hosted ActiveX video component into ordinary .NET events and defines
 * the small data objects that carry each notification's details. The AxHost-derived control has
 * one internal RaiseOn method per notification. A caller builds the matching data object, or
 * passes a plain EventArgs, and calls that method, which hands sender and data unchanged to every
 * attached handler. The data classes share no state and do no checking: each constructor copies
 * its arguments into public fields. Every handler of an event receives that same object and may
 * read or overwrite its fields.
 */
namespace AxVidgrab_NET
{

    using Vidgrab_NET;

    public partial class AxVideoGrabberNET : System.Windows.Forms.AxHost
    {

        #region Event Handlers

        /// <summary>
        /// Calls every attached handler synchronously on the calling thread, in the order the
        /// handlers were added. The null test skips the call when nobody has subscribed, because
        /// invoking a null delegate throws NullReferenceException. Every RaiseOn method below has
        /// this same shape and differs only in the event it fires and the type of e.
        /// </summary>
        internal void RaiseOnOnInactive(object sender, System.EventArgs e)
        {
            if ((inactiveHandler != null))
            {
                // sender is passed through as received rather than replaced by this control, so
                // handlers see whatever object the caller named. If one handler throws, the
                // handlers after it do not run and the exception reaches the caller of this
                // method.
                inactiveHandler(sender, e);
            }
        }

        /// <summary>
        /// Carries only a plain EventArgs, so handlers learn that the notification happened but
        /// receive no details with it.
        /// </summary>
        internal void RaiseOnOnLastCommandCompleted(object sender, System.EventArgs e)
        {
            if ((lastCommandCompletedHandler != null))
            {
                lastCommandCompletedHandler(sender, e);
            }
        }

        /// <summary>
        /// All handlers get the one e object. If a handler changes key or physicalKey, the handlers
        /// after it see the new value, and so does the caller through its own reference once this
        /// returns.
        /// </summary>
        internal void RaiseOnOnKeyPress(object sender, IVideoGrabberNETEvents_OnKeyPressEvent e)
        {
            if ((keyPressHandler != null))
            {
                keyPressHandler(sender, e);
            }
        }

        /// <summary>
        /// No filtering by logType or severity happens here, so every message the caller passes
        /// reaches every attached handler.
        /// </summary>
        internal void RaiseOnOnLog(object sender, IVideoGrabberNETEvents_OnLogEvent e)
        {
            if ((logHandler != null))
            {
                logHandler(sender, e);
            }
        }

        /// <summary>
        /// This method returns void, so a handler can pass a value back only by writing a field of
        /// e, such as captureFrame. The caller still holds that same object and can read it after
        /// the call.
        /// </summary>
        internal void RaiseOnOnMotionDetected(object sender, IVideoGrabberNETEvents_OnMotionDetectedEvent e)
        {
            if ((motionDetectedHandler != null))
            {
                motionDetectedHandler(sender, e);
            }
        }

        /// <summary>
        /// Same shape as the motion-detected case: the handlers share e, and a write to
        /// captureFrame stays on the object the caller holds.
        /// </summary>
        internal void RaiseOnOnMotionNotDetected(object sender, IVideoGrabberNETEvents_OnMotionNotDetectedEvent e)
        {
            if ((motionNotDetectedHandler != null))
            {
                motionNotDetectedHandler(sender, e);
            }
        }

        /// <summary>
        /// x and y reach handlers exactly as the caller put them in e; no conversion to form or
        /// screen coordinates happens in this method.
        /// </summary>
        internal void RaiseOnOnMouseDown(object sender, IVideoGrabberNETEvents_OnMouseDownEvent e)
        {
            if ((mouseDownHandler != null))
            {
                mouseDownHandler(sender, e);
            }
        }

        /// <summary>
        /// Fires once per call, with no throttling or merging of repeated moves, so every call
        /// reaches every handler.
        /// </summary>
        internal void RaiseOnOnMouseMove(object sender, IVideoGrabberNETEvents_OnMouseMoveEvent e)
        {
            if ((mouseMoveHandler != null))
            {
                mouseMoveHandler(sender, e);
            }
        }

        /// <summary>
        /// Mirrors the mouse-down relay, with the same e fields: videoWindow, button, x and y.
        /// </summary>
        internal void RaiseOnOnMouseUp(object sender, IVideoGrabberNETEvents_OnMouseUpEvent e)
        {
            if ((mouseUpHandler != null))
            {
                mouseUpHandler(sender, e);
            }
        }

        /// <summary>
        /// The wheel data reaches handlers as given; see its data class for what it holds.
        /// </summary>
        internal void RaiseOnOnMouseWheel(object sender, IVideoGrabberNETEvents_OnMouseWheelEvent e)
        {
            if ((mouseWheelHandler != null))
            {
                mouseWheelHandler(sender, e);
            }
        }

        /// <summary>
        /// Plain EventArgs again: the notification itself is the whole message.
        /// </summary>
        internal void RaiseOnOnNoVideoDevices(object sender, System.EventArgs e)
        {
            if ((noVideoDevicesHandler != null))
            {
                noVideoDevicesHandler(sender, e);
            }
        }

        /// <summary>
        /// The whole payload is one bool in e, so a handler that cares about the direction must
        /// test startingToBuffer itself.
        /// </summary>
        internal void RaiseOnOnPlayerBufferingData(object sender, IVideoGrabberNETEvents_OnPlayerBufferingDataEvent e)
        {
            if ((playerBufferingDataHandler != null))
            {
                playerBufferingDataHandler(sender, e);
            }
        }

        internal void RaiseOnOnPlayerEndOfPlaylist(object sender, System.EventArgs e)
        {
            if ((playerEndOfPlaylistHandler != null))
            {
                playerEndOfPlaylistHandler(sender, e);
            }
        }

        internal void RaiseOnOnPlayerEndOfStream(object sender, System.EventArgs e)
        {
            if ((playerEndOfStreamHandler != null))
            {
                playerEndOfStreamHandler(sender, e);
            }
        }

        internal void RaiseOnOnPlayerOpened(object sender, System.EventArgs e)
        {
            if ((playerOpenedHandler != null))
            {
                playerOpenedHandler(sender, e);
            }
        }

        /// <summary>
        /// Frame number, time and id arrive together in one object, and handlers read whichever of
        /// them they need.
        /// </summary>
        internal void RaiseOnOnPlayerUpdateTrackbarPosition(object sender, IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent e)
        {
            if ((playerUpdateTrackbarPositionHandler != null))
            {
                playerUpdateTrackbarPositionHandler(sender, e);
            }
        }

        internal void RaiseOnOnPreviewStarted(object sender, System.EventArgs e)
        {
            if ((previewStartedHandler != null))
            {
                previewStartedHandler(sender, e);
            }
        }

        /// <summary>
        /// Both the old and the new state arrive in e, so a handler needs no state of its own to
        /// tell which transition happened. A call where the two are equal is not filtered out here.
        /// </summary>
        internal void RaiseOnOnPlayerStateChanged(object sender, IVideoGrabberNETEvents_OnPlayerStateChangedEvent e)
        {
            if ((playerStateChangedHandler != null))
            {
                playerStateChangedHandler(sender, e);
            }
        }

        /// <summary>
        /// userName and password in e are writable fields. Whatever the handlers leave there is
        /// what the caller finds when it reads its own reference to e after this returns.
        /// </summary>
        internal void RaiseOnOnAuthenticationNeeded(object sender, IVideoGrabberNETEvents_OnAuthenticationNeededEvent e)
        {
            if ((authenticationNeededHandler != null))
            {
                authenticationNeededHandler(sender, e);
            }
        }

        /// <summary>
        /// Handlers run synchronously, so the caller does not continue until every handler has
        /// returned. A slow handler delays the caller by the full length of its work on each
        /// sample.
        /// </summary>
        internal void RaiseOnOnRawAudioSample(object sender, IVideoGrabberNETEvents_OnRawAudioSampleEvent e)
        {
            if ((rawAudioSampleHandler != null))
            {
                rawAudioSampleHandler(sender, e);
            }
        }

        /// <summary>
        /// Same synchronous relay as the audio sample; the buffer address and sizes in e are only
        /// passed along here, never read or released.
        /// </summary>
        internal void RaiseOnOnRawVideoSample(object sender, IVideoGrabberNETEvents_OnRawVideoSampleEvent e)
        {
            if ((rawVideoSampleHandler != null))
            {
                rawVideoSampleHandler(sender, e);
            }
        }

        /// <summary>
        /// success travels with fileName, so one handler covers both the success and the failure
        /// outcome.
        /// </summary>
        internal void RaiseOnOnRecordingCompleted(object sender, IVideoGrabberNETEvents_OnRecordingCompletedEvent e)
        {
            if ((recordingCompletedHandler != null))
            {
                recordingCompletedHandler(sender, e);
            }
        }

        internal void RaiseOnOnRecordingPaused(object sender, System.EventArgs e)
        {
            if ((recordingPausedHandler != null))
            {
                recordingPausedHandler(sender, e);
            }
        }

        internal void RaiseOnOnRecordingReadyToStart(object sender, System.EventArgs e)
        {
            if ((recordingReadyToStartHandler != null))
            {
                recordingReadyToStartHandler(sender, e);
            }
        }

        /// <summary>
        /// Carries only the file name. The completion event carries that name too, together with
        /// the result.
        /// </summary>
        internal void RaiseOnOnRecordingStarted(object sender, IVideoGrabberNETEvents_OnRecordingStartedEvent e)
        {
            if ((recordingStartedHandler != null))
            {
                recordingStartedHandler(sender, e);
            }
        }

        /// <summary>
        /// sourceFile, destFile and success arrive together in e; no handler is needed for the
        /// started event to learn the file pair.
        /// </summary>
        internal void RaiseOnOnReencodingCompleted(object sender, IVideoGrabberNETEvents_OnReencodingCompletedEvent e)
        {
            if ((reencodingCompletedHandler != null))
            {
                reencodingCompletedHandler(sender, e);
            }
        }

        /// <summary>
        /// percent, position and duration reach handlers unchanged; see the progress data class for
        /// how little ties them together.
        /// </summary>
        internal void RaiseOnOnReencodingProgress(object sender, IVideoGrabberNETEvents_OnReencodingProgressEvent e)
        {
            if ((reencodingProgressHandler != null))
            {
                reencodingProgressHandler(sender, e);
            }
        }

        internal void RaiseOnOnReencodingStarted(object sender, IVideoGrabberNETEvents_OnReencodingStartedEvent e)
        {
            if ((reencodingStartedHandler != null))
            {
                reencodingStartedHandler(sender, e);
            }
        }

        internal void RaiseOnOnResize(object sender, System.EventArgs e)
        {
            if ((resizeHandler != null))
            {
                resizeHandler(sender, e);
            }
        }

        /// <summary>
        /// resize in e is writable, and with several handlers the last writer wins. For example, if
        /// one handler sets false and a later one sets true, the caller reads true afterwards.
        /// </summary>
        internal void RaiseOnOnCanResize(object sender, IVideoGrabberNETEvents_OnCanResizeEvent e)
        {
            if ((canResizeHandler != null))
            {
                canResizeHandler(sender, e);
            }
        }

        /// <summary>
        /// The four limits in e are writable ints, and after the call the caller sees the values
        /// the last handler left. Nothing here checks that a minimum stays at or below its maximum.
        /// </summary>
        internal void RaiseOnOnConstrainedResize(object sender, IVideoGrabberNETEvents_OnConstrainedResizeEvent e)
        {
            if ((constrainedResizeHandler != null))
            {
                constrainedResizeHandler(sender, e);
            }
        }

        /// <summary>
        /// The file's frame count, rate and duration arrive together; see the data class for how
        /// they relate.
        /// </summary>
        internal void RaiseOnOnAVIDurationUpdated(object sender, IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent e)
        {
            if ((aviDurationUpdatedHandler != null))
            {
                aviDurationUpdatedHandler(sender, e);
            }
        }

        internal void RaiseOnOnAudioDeviceSelected(object sender, System.EventArgs e)
        {
            if ((audioDeviceSelectedHandler != null))
            {
                audioDeviceSelectedHandler(sender, e);
            }
        }

        /// <summary>
        /// Relays both channels in one call, with each level given as a percent and as a decibel
        /// value.
        /// </summary>
        internal void RaiseOnOnAudioPeak(object sender, IVideoGrabberNETEvents_OnAudioPeakEvent e)
        {
            if ((audioPeakHandler != null))
            {
                audioPeakHandler(sender, e);
            }
        }

        internal void RaiseOnOnBacktimedFramesCountReached(object sender, System.EventArgs e)
        {
            if ((backtimedFramesCountReachedHandler != null))
            {
                backtimedFramesCountReachedHandler(sender, e);
            }
        }

        /// <summary>
        /// Same progress fields as the re-encoding case, plus a free-text comment string.
        /// </summary>
        internal void RaiseOnOnBitmapsLoadingProgress(object sender, IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent e)
        {
            if ((bitmapsLoadingProgressHandler != null))
            {
                bitmapsLoadingProgressHandler(sender, e);
            }
        }

        internal void RaiseOnOnClick(object sender, System.EventArgs e)
        {
            if ((clickHandler != null))
            {
                clickHandler(sender, e);
            }
        }

        internal void RaiseOnOnDblClick(object sender, System.EventArgs e)
        {
            if ((dblClickHandler != null))
            {
                dblClickHandler(sender, e);
            }
        }

        /// <summary>
        /// One event covers both directions: handlers read connected to tell a connection from a
        /// disconnection.
        /// </summary>
        internal void RaiseOnOnClientConnection(object sender, IVideoGrabberNETEvents_OnClientConnectionEvent e)
        {
            if ((clientConnectionHandler != null))
            {
                clientConnectionHandler(sender, e);
            }
        }

        internal void RaiseOnOnColorKeyChange(object sender, IVideoGrabberNETEvents_OnColorKeyChangeEvent e)
        {
            if ((colorKeyChangeHandler != null))
            {
                colorKeyChangeHandler(sender, e);
            }
        }

        /// <summary>
        /// The copy-prealloc started, progress and completed relays below take the same file-pair
        /// and percent fields as the re-encoding relays.
        /// </summary>
        internal void RaiseOnOnCopyPreallocDataCompleted(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent e)
        {
            if ((copyPreallocDataCompletedHandler != null))
            {
                copyPreallocDataCompletedHandler(sender, e);
            }
        }

        internal void RaiseOnOnCopyPreallocDataProgress(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent e)
        {
            if ((copyPreallocDataProgressHandler != null))
            {
                copyPreallocDataProgressHandler(sender, e);
            }
        }

        internal void RaiseOnOnCopyPreallocDataStarted(object sender, IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent e)
        {
            if ((copyPreallocDataStartedHandler != null))
            {
                copyPreallocDataStartedHandler(sender, e);
            }
        }

        /// <summary>
        /// The create-prealloc relays carry a single fileName instead of a source and destination
        /// pair.
        /// </summary>
        internal void RaiseOnOnCreatePreallocFileCompleted(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent e)
        {
            if ((createPreallocFileCompletedHandler != null))
            {
                createPreallocFileCompletedHandler(sender, e);
            }
        }

        internal void RaiseOnOnCreatePreallocFileProgress(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent e)
        {
            if ((createPreallocFileProgressHandler != null))
            {
                createPreallocFileProgressHandler(sender, e);
            }
        }

        internal void RaiseOnOnCreatePreallocFileStarted(object sender, IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent e)
        {
            if ((createPreallocFileStartedHandler != null))
            {
                createPreallocFileStartedHandler(sender, e);
            }
        }

        /// <summary>
        /// Arrival and removal of audio and video devices all share this one event, so handlers
        /// must test both flags in e to tell the four cases apart.
        /// </summary>
        internal void RaiseOnOnDeviceArrivalOrRemoval(object sender, IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent e)
        {
            if ((deviceArrivalOrRemovalHandler != null))
            {
                deviceArrivalOrRemovalHandler(sender, e);
            }
        }

        /// <summary>
        /// The lost, reconnecting and reconnected relays carry only EventArgs; handlers get no
        /// device name or index with them.
        /// </summary>
        internal void RaiseOnOnDeviceLost(object sender, System.EventArgs e)
        {
            if ((deviceLostHandler != null))
            {
                deviceLostHandler(sender, e);
            }
        }

        internal void RaiseOnOnDeviceReconnecting(object sender, System.EventArgs e)
        {
            if ((deviceReconnectingHandler != null))
            {
                deviceReconnectingHandler(sender, e);
            }
        }

        internal void RaiseOnOnDeviceReconnected(object sender, System.EventArgs e)
        {
            if ((deviceReconnectedHandler != null))
            {
                deviceReconnectedHandler(sender, e);
            }
        }

        /// <summary>
        /// Relays the host as a URL, a name and a port, all three kept separately in e.
        /// </summary>
        internal void RaiseOnOnDirectNetworkStreamingHostUrl(object sender, IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent e)
        {
            if ((directNetworkStreamingHostUrlHandler != null))
            {
                directNetworkStreamingHostUrlHandler(sender, e);
            }
        }

        internal void RaiseOnOnDiskFull(object sender, System.EventArgs e)
        {
            if ((diskFullHandler != null))
            {
                diskFullHandler(sender, e);
            }
        }

        /// <summary>
        /// deliverNewFrame in e is writable, and like the other writable fields its final value is
        /// whatever the last handler assigned.
        /// </summary>
        internal void RaiseOnOnDVDiscontinuity(object sender, IVideoGrabberNETEvents_OnDVDiscontinuityEvent e)
        {
            if ((dvDiscontinuityHandler != null))
            {
                dvDiscontinuityHandler(sender, e);
            }
        }

        internal void RaiseOnOnDVCommandCompleted(object sender, IVideoGrabberNETEvents_OnDVCommandCompletedEvent e)
        {
            if ((dvCommandCompletedHandler != null))
            {
                dvCommandCompletedHandler(sender, e);
            }
        }

        /// <summary>
        /// The window-enumeration relay and the ones below follow the same null-checked,
        /// synchronous pattern as the rest.
        /// </summary>
        internal void RaiseOnOnEnumerateWindows(object sender, IVideoGrabberNETEvents_OnEnumerateWindowsEvent e)
        {
            if ((enumerateWindowsHandler != null))
            {
                enumerateWindowsHandler(sender, e);
            }
        }

        internal void RaiseOnOnFilterSelected(object sender, IVideoGrabberNETEvents_OnFilterSelectedEvent e)
        {
            if ((filterSelectedHandler != null))
            {
                filterSelectedHandler(sender, e);
            }
        }

        internal void RaiseOnOnFirstFrameReceived(object sender, System.EventArgs e)
        {
            if ((firstFrameReceivedHandler != null))
            {
                firstFrameReceivedHandler(sender, e);
            }
        }

        internal void RaiseOnOnFrameBitmap(object sender, IVideoGrabberNETEvents_OnFrameBitmapEvent e)
        {
            if ((frameBitmapHandler != null))
            {
                frameBitmapHandler(sender, e);
            }
        }

        internal void RaiseOnOnFrameCaptureCompleted(object sender, IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent e)
        {
            if ((frameCaptureCompletedHandler != null))
            {
                frameCaptureCompletedHandler(sender, e);
            }
        }

        internal void RaiseOnOnFrameOverlayUsingDC(object sender, IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent e)
        {
            if ((frameOverlayUsingDcHandler != null))
            {
                frameOverlayUsingDcHandler(sender, e);
            }
        }

        #endregion
    }

    /// <summary>
    /// Holds a source size as two ints with no check for zero or negative values, so a 0 by 0 size
    /// is stored unchanged.
    /// </summary>
    public class IVideoGrabberNETEvents_OnResizeVideoEvent
    {

        public int sourceWidth;

        public int sourceHeight;

        /// <summary>
        /// The this. qualifier is needed because each parameter has the same name as its field and
        /// would otherwise hide it. Every data class below copies its arguments this same way, one
        /// field per parameter, in declaration order.
        /// </summary>
        public IVideoGrabberNETEvents_OnResizeVideoEvent(int sourceWidth,
                                                         int sourceHeight)
        {
            this.sourceWidth = sourceWidth;
            this.sourceHeight = sourceHeight;
        }
    }

    /// <summary>
    /// The index is stored without a range check, so -1 or an index past the end is kept exactly as
    /// given.
    /// </summary>
    public class IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent
    {

        public int textOverlayIndex;

        public IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent(int textOverlayIndex)
        {
            this.textOverlayIndex = textOverlayIndex;
        }
    }

    /// <summary>
    /// Wraps a single TxThreadSyncPoint value so it can travel as an event's data object.
    /// </summary>
    public class IVideoGrabberNETEvents_OnThreadSyncEvent
    {

        public TxThreadSyncPoint threadSyncPoint;

        public IVideoGrabberNETEvents_OnThreadSyncEvent(TxThreadSyncPoint threadSyncPoint)
        {
            this.threadSyncPoint = threadSyncPoint;
        }
    }

    /// <summary>
    /// minChannel and maxChannel are stored as given and not reordered, so passing 40 and 2 keeps
    /// min at 40 and max at 2.
    /// </summary>
    public class IVideoGrabberNETEvents_OnTVChannelScanStartedEvent
    {

        public int minChannel;

        public int maxChannel;

        public IVideoGrabberNETEvents_OnTVChannelScanStartedEvent(int minChannel,
                                                                  int maxChannel)
        {
            this.minChannel = minChannel;
            this.maxChannel = maxChannel;
        }
    }

    /// <summary>
    /// The six values are independent. The four frequency ints are never derived from one another
    /// here, so they need not agree with each other or with channel.
    /// </summary>
    public class IVideoGrabberNETEvents_OnTVChannelSelectedEvent
    {

        public int channel;

        public bool locked;

        public int defaultVideoFrequency;

        public int overriddenVideoFrequency;

        public int tunerVideoFrequency;

        public int tunerAudioFrequency;

        /// <summary>
        /// Five of the six parameters are int, so swapping two of them in a call still compiles and
        /// silently stores values in the wrong fields; match arguments to this parameter order.
        /// </summary>
        public IVideoGrabberNETEvents_OnTVChannelSelectedEvent(int channel,
                                                               bool locked,
                                                               int defaultVideoFrequency,
                                                               int overriddenVideoFrequency,
                                                               int tunerVideoFrequency,
                                                               int tunerAudioFrequency)
        {
            this.channel = channel;
            this.locked = locked;
            this.defaultVideoFrequency = defaultVideoFrequency;
            this.overriddenVideoFrequency = overriddenVideoFrequency;
            this.tunerVideoFrequency = tunerVideoFrequency;
            this.tunerAudioFrequency = tunerAudioFrequency;
        }
    }

    /// <summary>
    /// Each can flag sits beside a default value, but the two are stored independently. For
    /// example, a false canQuality still keeps whatever defaultQuality was passed.
    /// </summary>
    public class IVideoGrabberNETEvents_OnVideoCompressionSettingsEvent
    {

        /// <summary>
        /// The flag names and the default names differ slightly; canKeyFrameRate pairs by position
        /// with defaultFrameRate, and canPFramesPerKeyFrame with defaultPFramesPerKey.
        /// </summary>
        public bool canKeyFrameRate;

        public bool canPFramesPerKeyFrame;

        public bool canQuality;

        public bool canWindowSize;

        public bool canSpecifyDataRate;

        public int defaultFrameRate;

        public int defaultPFramesPerKey;

        public double defaultQuality;

        public int defaultWindowSize;

        public int defaultDataRate;

        /// <summary>
        /// The ten parameters are five bools followed by five numbers, four of them int, so swapped
        /// int arguments compile without error; keep arguments in this order.
        /// </summary>
        public IVideoGrabberNETEvents_OnVideoCompressionSettingsEvent(bool canKeyFrameRate,
                                                                      bool canPFramesPerKeyFrame,
                                                                      bool canQuality,
                                                                      bool canWindowSize,
                                                                      bool canSpecifyDataRate,
                                                                      int defaultFrameRate,
                                                                      int defaultPFramesPerKey,
                                                                      double defaultQuality,
                                                                      int defaultWindowSize,
                                                                      int defaultDataRate)
        {
            this.canKeyFrameRate = canKeyFrameRate;
            this.canPFramesPerKeyFrame = canPFramesPerKeyFrame;
            this.canQuality = canQuality;
            this.canWindowSize = canWindowSize;
            this.canSpecifyDataRate = canSpecifyDataRate;
            this.defaultFrameRate = defaultFrameRate;
            this.defaultPFramesPerKey = defaultPFramesPerKey;
            this.defaultQuality = defaultQuality;
            this.defaultWindowSize = defaultWindowSize;
            this.defaultDataRate = defaultDataRate;
        }
    }

    /// <summary>
    /// Carries one bool, firstSample, as the whole payload.
    /// </summary>
    public class IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent
    {

        public bool firstSample;

        public IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent(bool firstSample)
        {
            this.firstSample = firstSample;
        }
    }

    /// <summary>
    /// Frame data travels as a handle stored as an int plus three position values. This class never
    /// reads, owns or frees what the handle refers to.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent
    {

        public int frameBitmapHandle;

        /// <summary>
        /// uint, so it can hold values from 0 to 4294967295 and is never negative; frameId beside
        /// it is a signed int.
        /// </summary>
        public uint frameNumber;

        public double frameTime;

        public int frameId;

        /// <summary>
        /// The frame values are stored without being checked against one another, so nothing here
        /// ensures that frameNumber and frameTime agree.
        /// </summary>
        public IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent(int frameBitmapHandle,
                                                                  uint frameNumber,
                                                                  double frameTime,
                                                                  int frameId)
        {
            this.frameBitmapHandle = frameBitmapHandle;
            this.frameNumber = frameNumber;
            this.frameTime = frameTime;
            this.frameId = frameId;
        }
    }

    /// <summary>
    /// The same three frame values as the DIB overlay data, but with no bitmap handle.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameProgressEvent
    {

        public uint frameNumber;

        public double frameTime;

        public int frameId;

        public IVideoGrabberNETEvents_OnFrameProgressEvent(uint frameNumber,
                                                           double frameTime,
                                                           int frameId)
        {
            this.frameNumber = frameNumber;
            this.frameTime = frameTime;
            this.frameId = frameId;
        }
    }

    /// <summary>
    /// A single int, stored as given; this class does not split it into parts or interpret it.
    /// </summary>
    public class IVideoGrabberNETEvents_OnFrameProgress2Event
    {

        public int frameInfo;

        public IVideoGrabberNETEvents_OnFrameProgress2Event(int frameInfo)
        {
            this.frameInfo = frameInfo;
        }
    }

    /// <summary>
    /// key is a 16-bit short (from -32768 to 32767), and physicalKey is a separate int; neither is
    /// derived from the other.
    /// </summary>
    public class IVideoGrabberNETEvents_OnKeyPressEvent
    {

        public int videoWindow;

        public short key;

        public int physicalKey;

        public IVideoGrabberNETEvents_OnKeyPressEvent(int videoWindow,
                                                      short key,
                                                      int physicalKey)
        {
            this.videoWindow = videoWindow;
            this.key = key;
            this.physicalKey = physicalKey;
        }
    }

    /// <summary>
    /// logType is typed, while severity and infoMsg are plain strings; a null string is stored as
    /// null, not replaced with empty text.
    /// </summary>
    public class IVideoGrabberNETEvents_OnLogEvent
    {

        public TxLogType logType;

        public string severity;

        public string infoMsg;

        public IVideoGrabberNETEvents_OnLogEvent(TxLogType logType,
                                                 string severity,
                                                 string infoMsg)
        {
            this.logType = logType;
            this.severity = severity;
            this.infoMsg = infoMsg;
        }
    }

    /// <summary>
    /// globalMotionRatio and the cell coordinates are stored with no range checks, so any double or
    /// int the caller gives is kept.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMotionDetectedEvent
    {

        public double globalMotionRatio;

        public int maxMotionCellX;

        public int maxMotionCellY;

        public int frameBitmapHandle;

        public uint frameNumber;

        public double frameTime;

        public int frameId;

        /// <summary>
        /// The only bool here. As a public writable field, it is one value that handlers can change
        /// on the shared object.
        /// </summary>
        public bool captureFrame;

        /// <summary>
        /// Eight parameters, with the frame values in the same order as the other frame data
        /// classes: handle, number, time, id.
        /// </summary>
        public IVideoGrabberNETEvents_OnMotionDetectedEvent(double globalMotionRatio,
                                                            int maxMotionCellX,
                                                            int maxMotionCellY,
                                                            int frameBitmapHandle,
                                                            uint frameNumber,
                                                            double frameTime,
                                                            int frameId,
                                                            bool captureFrame)
        {
            this.globalMotionRatio = globalMotionRatio;
            this.maxMotionCellX = maxMotionCellX;
            this.maxMotionCellY = maxMotionCellY;
            this.frameBitmapHandle = frameBitmapHandle;
            this.frameNumber = frameNumber;
            this.frameTime = frameTime;
            this.frameId = frameId;
            this.captureFrame = captureFrame;
        }
    }

    /// <summary>
    /// Holds the motion-detected frame values and captureFrame, but carries no ratio or cell
    /// coordinates.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMotionNotDetectedEvent
    {

        public int frameBitmapHandle;

        public uint frameNumber;

        public double frameTime;

        public int frameId;

        public bool captureFrame;

        public IVideoGrabberNETEvents_OnMotionNotDetectedEvent(int frameBitmapHandle,
                                                               uint frameNumber,
                                                               double frameTime,
                                                               int frameId,
                                                               bool captureFrame)
        {
            this.frameBitmapHandle = frameBitmapHandle;
            this.frameNumber = frameNumber;
            this.frameTime = frameTime;
            this.frameId = frameId;
            this.captureFrame = captureFrame;
        }
    }

    /// <summary>
    /// Stores the window, the button and the position together, as separate public fields.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMouseDownEvent
    {

        public int videoWindow;

        public TxMouseButton button;

        public int x;

        public int y;

        public IVideoGrabberNETEvents_OnMouseDownEvent(int videoWindow,
                                                       TxMouseButton button,
                                                       int x,
                                                       int y)
        {
            this.videoWindow = videoWindow;
            this.button = button;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Has no button field, so a handler cannot learn from this data which buttons are held during
    /// the move.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMouseMoveEvent
    {

        public int videoWindow;

        public int x;

        public int y;

        public IVideoGrabberNETEvents_OnMouseMoveEvent(int videoWindow,
                                                       int x,
                                                       int y)
        {
            this.videoWindow = videoWindow;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Field for field the same shape as the mouse-down data, so code written for one reads the
    /// other the same way.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMouseUpEvent
    {

        public int videoWindow;

        public TxMouseButton button;

        public int x;

        public int y;

        public IVideoGrabberNETEvents_OnMouseUpEvent(int videoWindow,
                                                     TxMouseButton button,
                                                     int x,
                                                     int y)
        {
            this.videoWindow = videoWindow;
            this.button = button;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// Only the direction is carried, as a bool, so there is no scroll amount to read, just up or
    /// not up.
    /// </summary>
    public class IVideoGrabberNETEvents_OnMouseWheelEvent
    {

        public int videoWindow;

        public bool directionUp;

        public int x;

        public int y;

        public IVideoGrabberNETEvents_OnMouseWheelEvent(int videoWindow,
                                                        bool directionUp,
                                                        int x,
                                                        int y)
        {
            this.videoWindow = videoWindow;
            this.directionUp = directionUp;
            this.x = x;
            this.y = y;
        }
    }

    /// <summary>
    /// One bool holds the whole payload.
    /// </summary>
    public class IVideoGrabberNETEvents_OnPlayerBufferingDataEvent
    {

        public bool startingToBuffer;

        public IVideoGrabberNETEvents_OnPlayerBufferingDataEvent(bool startingToBuffer)
        {
            this.startingToBuffer = startingToBuffer;
        }
    }

    /// <summary>
    /// The same number, time and id triple as the frame progress data, stored independently.
    /// </summary>
    public class IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent
    {

        public uint frameNumber;

        public double frameTime;

        public int frameId;

        public IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent(uint frameNumber,
                                                                          double frameTime,
                                                                          int frameId)
        {
            this.frameNumber = frameNumber;
            this.frameTime = frameTime;
            this.frameId = frameId;
        }
    }

    /// <summary>
    /// Both states are kept even when they are equal, since the constructor stores whatever it is
    /// given.
    /// </summary>
    public class IVideoGrabberNETEvents_OnPlayerStateChangedEvent
    {

        public TxPlayerState oldPlayerState;

        public TxPlayerState newPlayerState;

        public IVideoGrabberNETEvents_OnPlayerStateChangedEvent(TxPlayerState oldPlayerState,
                                                                TxPlayerState newPlayerState)
        {
            this.oldPlayerState = oldPlayerState;
            this.newPlayerState = newPlayerState;
        }
    }

    /// <summary>
    /// The five values are public writable fields with no validation; null or empty strings are
    /// stored as passed.
    /// </summary>
    public class IVideoGrabberNETEvents_OnAuthenticationNeededEvent
    {

        public TxAuthenticationType authenticationType;

        public string realm;

        public string server;

        public string userName;

        public string password;

        public IVideoGrabberNETEvents_OnAuthenticationNeededEvent(TxAuthenticationType authenticationType,
                                                                  string realm,
                                                                  string server,
                                                                  string userName,
                                                                  string password)
        {
            this.authenticationType = authenticationType;
            this.realm = realm;
            this.server = server;
            this.userName = userName;
            this.password = password;
        }
    }

    /// <summary>
    /// The buffer and format addresses are stored as plain ints. This class never dereferences,
    /// copies or frees them, so the memory they name is handled entirely outside it.
    /// </summary>
    public class IVideoGrabberNETEvents_OnRawAudioSampleEvent
    {

        public int pSampleBuffer;

        /// <summary>
        /// sampleBufferSize and sampleDataLength are stored separately, and nothing checks that the
        /// data length fits within the buffer size.
        /// </summary>
        public int sampleBufferSize;

        public int sampleDataLength;

        public TxFormatType formatType;

        public int pFormat;

        public int pWaveFormatEx;

        /// <summary>
        /// The start and stop times are stored as given, so a stop time earlier than the start is
        /// kept unchanged.
        /// </summary>
        public double sampleStartTime;

        public double sampleStopTime;

        public IVideoGrabberNETEvents_OnRawAudioSampleEvent(int pSampleBuffer,
                                                            int sampleBufferSize,
                                                            int sampleDataLength,
                                                            TxFormatType formatType,
                                                            int pFormat,
                                                            int pWaveFormatEx,
                                                            double sampleStartTime,
                                                            double sampleStopTime)
        {
            this.pSampleBuffer = pSampleBuffer;
            this.sampleBufferSize = sampleBufferSize;
            this.sampleDataLength = sampleDataLength;
            this.formatType = formatType;
            this.pFormat = pFormat;
            this.pWaveFormatEx = pWaveFormatEx;
            this.sampleStartTime = sampleStartTime;
            this.sampleStopTime = sampleStopTime;
        }
    }

    /// <summary>
    /// Matches the audio sample class field for field, except that pBitmapInfoHeader takes the
    /// place of pWaveFormatEx.
    /// </summary>
    public class IVideoGrabberNETEvents_OnRawVideoSampleEvent
    {

        public int pSampleBuffer;

        public int sampleBufferSize;

        public int sampleDataLength;

        public TxFormatType formatType;

        public int pFormat;

        public int pBitmapInfoHeader;

        public double sampleStartTime;

        public double sampleStopTime;

        /// <summary>
        /// Four of the eight parameters are int in a row, from pSampleBuffer to pFormat, with
        /// formatType between them; keep the argument order, since a swap among the ints compiles
        /// without error.
        /// </summary>
        public IVideoGrabberNETEvents_OnRawVideoSampleEvent(int pSampleBuffer,
                                                            int sampleBufferSize,
                                                            int sampleDataLength,
                                                            TxFormatType formatType,
                                                            int pFormat,
                                                            int pBitmapInfoHeader,
                                                            double sampleStartTime,
                                                            double sampleStopTime)
        {
            this.pSampleBuffer = pSampleBuffer;
            this.sampleBufferSize = sampleBufferSize;
            this.sampleDataLength = sampleDataLength;
            this.formatType = formatType;
            this.pFormat = pFormat;
            this.pBitmapInfoHeader = pBitmapInfoHeader;
            this.sampleStartTime = sampleStartTime;
            this.sampleStopTime = sampleStopTime;
        }
    }

    /// <summary>
    /// A file name plus a success flag; a null fileName is stored as null.
    /// </summary>
    public class IVideoGrabberNETEvents_OnRecordingCompletedEvent
    {

        public string fileName;

        public bool success;

        public IVideoGrabberNETEvents_OnRecordingCompletedEvent(string fileName,
                                                                bool success)
        {
            this.fileName = fileName;
            this.success = success;
        }
    }

    /// <summary>
    /// A single file name, stored as passed.
    /// </summary>
    public class IVideoGrabberNETEvents_OnRecordingStartedEvent
    {

        public string fileName;

        public IVideoGrabberNETEvents_OnRecordingStartedEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    /// <summary>
    /// A source and destination pair with a result flag, the same layout as the prealloc copy
    /// completion data.
    /// </summary>
    public class IVideoGrabberNETEvents_OnReencodingCompletedEvent
    {

        public string sourceFile;

        public string destFile;

        public bool success;

        public IVideoGrabberNETEvents_OnReencodingCompletedEvent(string sourceFile,
                                                                 string destFile,
                                                                 bool success)
        {
            this.sourceFile = sourceFile;
            this.destFile = destFile;
            this.success = success;
        }
    }

    /// <summary>
    /// percent is stored apart from position and duration and is never computed from them. For
    /// example, 25 with 30 of 120 is stored just as readily as 90 with the same pair, and values
    /// outside 0 to 100 are not clamped.
    /// </summary>
    public class IVideoGrabberNETEvents_OnReencodingProgressEvent
    {

        public int percent;

        public double position;

        public double duration;

        public IVideoGrabberNETEvents_OnReencodingProgressEvent(int percent,
                                                                double position,
                                                                double duration)
        {
            this.percent = percent;
            this.position = position;
            this.duration = duration;
        }
    }

    /// <summary>
    /// The file pair without a result flag.
    /// </summary>
    public class IVideoGrabberNETEvents_OnReencodingStartedEvent
    {

        public string sourceFile;

        public string destFile;

        public IVideoGrabberNETEvents_OnReencodingStartedEvent(string sourceFile,
                                                               string destFile)
        {
            this.sourceFile = sourceFile;
            this.destFile = destFile;
        }
    }

    /// <summary>
    /// resize is the only bool, stored beside the proposed width and height with no check on either
    /// size.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCanResizeEvent
    {

        public int newWidth;

        public int newHeight;

        public bool resize;

        public IVideoGrabberNETEvents_OnCanResizeEvent(int newWidth,
                                                       int newHeight,
                                                       bool resize)
        {
            this.newWidth = newWidth;
            this.newHeight = newHeight;
            this.resize = resize;
        }
    }

    /// <summary>
    /// The four limits are stored as given, with no check that each minimum is at or below its
    /// maximum.
    /// </summary>
    public class IVideoGrabberNETEvents_OnConstrainedResizeEvent
    {

        public int minWidth;

        public int minHeight;

        public int maxWidth;

        public int maxHeight;

        public IVideoGrabberNETEvents_OnConstrainedResizeEvent(int minWidth,
                                                               int minHeight,
                                                               int maxWidth,
                                                               int maxHeight)
        {
            this.minWidth = minWidth;
            this.minHeight = minHeight;
            this.maxWidth = maxWidth;
            this.maxHeight = maxHeight;
        }
    }

    /// <summary>
    /// frames, frameRate and duration are stored independently. For example, 300 frames at a rate
    /// of 30 give 10, but duration keeps whatever value was passed rather than that 10.
    /// </summary>
    public class IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent
    {

        public string fileName;

        public uint frames;

        public double frameRate;

        public double duration;

        public IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent(string fileName,
                                                                uint frames,
                                                                double frameRate,
                                                                double duration)
        {
            this.fileName = fileName;
            this.frames = frames;
            this.frameRate = frameRate;
            this.duration = duration;
        }
    }

    /// <summary>
    /// Each channel has a percent and a dB value, and this class never converts one into the other,
    /// so the two may disagree.
    /// </summary>
    public class IVideoGrabberNETEvents_OnAudioPeakEvent
    {

        public double left_Percent;

        public double left_DB;

        public double right_Percent;

        public double right_DB;

        public IVideoGrabberNETEvents_OnAudioPeakEvent(double left_Percent,
                                                       double left_DB,
                                                       double right_Percent,
                                                       double right_DB)
        {
            this.left_Percent = left_Percent;
            this.left_DB = left_DB;
            this.right_Percent = right_Percent;
            this.right_DB = right_DB;
        }
    }

    /// <summary>
    /// Adds a free-text comment to the usual percent, position and duration, all stored
    /// independently.
    /// </summary>
    public class IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent
    {

        public int percent;

        public double position;

        public double duration;

        public string comment;

        public IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent(int percent,
                                                                    double position,
                                                                    double duration,
                                                                    string comment)
        {
            this.percent = percent;
            this.position = position;
            this.duration = duration;
            this.comment = comment;
        }
    }

    /// <summary>
    /// connected and clientInfo are stored together; clientInfo is a plain string whose format
    /// nothing here parses.
    /// </summary>
    public class IVideoGrabberNETEvents_OnClientConnectionEvent
    {

        public bool connected;

        public string clientInfo;

        public IVideoGrabberNETEvents_OnClientConnectionEvent(bool connected,
                                                              string clientInfo)
        {
            this.connected = connected;
            this.clientInfo = clientInfo;
        }
    }

    /// <summary>
    /// The color key is a 32-bit uint, stored whole; no channel values are extracted from it here.
    /// </summary>
    public class IVideoGrabberNETEvents_OnColorKeyChangeEvent
    {

        public uint colorKey;

        public IVideoGrabberNETEvents_OnColorKeyChangeEvent(uint colorKey)
        {
            this.colorKey = colorKey;
        }
    }

    /// <summary>
    /// The file pair and result flag, in the same order as the re-encoding completion data.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent
    {

        public string sourceFile;

        public string destFile;

        public bool success;

        public IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent(string sourceFile,
                                                                       string destFile,
                                                                       bool success)
        {
            this.sourceFile = sourceFile;
            this.destFile = destFile;
            this.success = success;
        }
    }

    /// <summary>
    /// Same independent percent, position and duration as the other progress classes, with no
    /// clamping.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent
    {

        public int percent;

        public double position;

        public double duration;

        public IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent(int percent,
                                                                      double position,
                                                                      double duration)
        {
            this.percent = percent;
            this.position = position;
            this.duration = duration;
        }
    }

    /// <summary>
    /// The file pair only, with no result flag.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent
    {

        public string sourceFile;

        public string destFile;

        public IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent(string sourceFile,
                                                                     string destFile)
        {
            this.sourceFile = sourceFile;
            this.destFile = destFile;
        }
    }

    /// <summary>
    /// A single file name with a success flag.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent
    {

        public string fileName;

        public bool success;

        public IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent(string fileName,
                                                                         bool success)
        {
            this.fileName = fileName;
            this.success = success;
        }
    }

    /// <summary>
    /// Progress fields laid out identically to the copy progress data, and just as unchecked.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent
    {

        public int percent;

        public double position;

        public double duration;

        public IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent(int percent,
                                                                        double position,
                                                                        double duration)
        {
            this.percent = percent;
            this.position = position;
            this.duration = duration;
        }
    }

    /// <summary>
    /// Only the file name whose preparation is starting.
    /// </summary>
    public class IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent
    {

        public string fileName;

        public IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent(string fileName)
        {
            this.fileName = fileName;
        }
    }

    /// <summary>
    /// The two bools give four cases: a video or non-video device, arriving or being removed.
    /// deviceName and deviceIndex are stored without any check that they match.
    /// </summary>
    public class IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent
    {

        public bool isDeviceArrival;

        public bool isVideoDevice;

        public string deviceName;

        public int deviceIndex;

        public IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent(bool isDeviceArrival,
                                                                    bool isVideoDevice,
                                                                    string deviceName,
                                                                    int deviceIndex)
        {
            this.isDeviceArrival = isDeviceArrival;
            this.isVideoDevice = isVideoDevice;
            this.deviceName = deviceName;
            this.deviceIndex = deviceIndex;
        }
    }

    /// <summary>
    /// hostUrl, hostName and hostPort are stored separately and never parsed from one another, so
    /// the port need not match any port inside hostUrl. hostPort is an int and is not limited to 0
    /// through 65535 here.
    /// </summary>
    public class IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent
    {

        public string hostUrl;

        public string hostName;

        public int hostPort;

        public IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent(string hostUrl,
                                                                           string hostName,
                                                                           int hostPort)
        {
            this.hostUrl = hostUrl;
            this.hostName = hostName;
            this.hostPort = hostPort;
        }
    }

    /// <summary>
    /// Carries one bool, deliverNewFrame, as a public field that any handler can overwrite.
    /// </summary>
    public class IVideoGrabberNETEvents_OnDVDiscontinuityEvent
    {

        public bool deliverNewFrame;

        public IVideoGrabberNETEvents_OnDVDiscontinuityEvent(bool deliverNewFrame)
        {
            this.deliverNewFrame = deliverNewFrame;
        }
    }
}
