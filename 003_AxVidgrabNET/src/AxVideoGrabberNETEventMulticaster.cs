/*
 * Forwards the video grabber control's event callbacks to the owning AxVideoGrabberNET: each callback
 * wraps its arguments in the event's data object, raises it on the parent, then copies the ref
 * fields back so values changed by handlers return to the control.
 */
using System;
using System.Runtime.InteropServices;
using Vidgrab_NET;
namespace AxVidgrab_NET
{
    /// <summary>
    /// Adapts the control's callback interface into .NET events on a single AxVideoGrabberNET
    /// instance, keeping no state except the parent reference given at construction.
    /// ClassInterfaceType.None generates no class interface, so COM callers reach this object only
    /// through IVideoGrabberNETEvents. Each callback runs synchronously. It builds a new argument
    /// object, or uses EventArgs.Empty when the callback has no parameters, then calls the parent's
    /// matching RaiseOnOn method with the parent as sender, and returns only after that call does.
    /// Callbacks with ref parameters read those values back from the argument object afterward, so
    /// the control sees them as they stand once the raise call returns.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxVideoGrabberNETEventMulticaster : IVideoGrabberNETEvents
    {
        /// <summary>
        /// This is the only field, and every callback reads it twice: once as the target of the
        /// raise call and once as the sender argument. Handlers therefore always receive the parent
        /// control as sender, never this forwarding object.
        /// </summary>
        AxVideoGrabberNET parent;

        /// <summary>
        /// Binding to the parent happens only here. The field is never reassigned afterward, so one
        /// multicaster forwards to exactly one control for its whole lifetime.
        /// </summary>
        public AxVideoGrabberNETEventMulticaster(AxVideoGrabberNET parent)
        {
            // Nothing checks parent for null. A null is stored as is, and every later callback
            // then throws NullReferenceException at its raise call.
            this.parent = parent;
        }

        /// <summary>
        /// Parameterless callbacks pass the shared EventArgs.Empty instead of allocating. Handlers
        /// of these events get no data and have nothing to write back.
        /// </summary>
        public virtual void OnReinitializing() { parent.RaiseOnOnReinitializing(parent, EventArgs.Empty); }

        /// <summary>
        /// Every callback is virtual, so a subclass can override one of them and leave the
        /// forwarding of all the others unchanged.
        /// </summary>
        public virtual void OnResizeVideo(int sourceWidth, int sourceHeight)
        {
            // A fresh argument object is built on each call, and none is reused. A handler that
            // keeps a reference to e still holds that call's sizes after later callbacks arrive.
            IVideoGrabberNETEvents_OnResizeVideoEvent e = new IVideoGrabberNETEvents_OnResizeVideoEvent(sourceWidth, sourceHeight);
            parent.RaiseOnOnResizeVideo(parent, e);
        }

        public virtual void OnTextOverlayScrollingCompleted(int textOverlayIndex)
        {
            IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent e = new IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent(textOverlayIndex);
            parent.RaiseOnOnTextOverlayScrollingCompleted(parent, e);
        }

        public virtual void OnThreadSync(TxThreadSyncPoint threadSyncPoint)
        {
            // The sync point value is passed through untouched; this class adds no thread
            // marshalling of its own. Handlers run on whatever thread invoked this callback.
            IVideoGrabberNETEvents_OnThreadSyncEvent e = new IVideoGrabberNETEvents_OnThreadSyncEvent(threadSyncPoint);
            parent.RaiseOnOnThreadSync(parent, e);
        }

        public virtual void OnTVChannelScanCompleted() { parent.RaiseOnOnTVChannelScanCompleted(parent, EventArgs.Empty); }

        public virtual void OnTVChannelScanStarted(int minChannel, int maxChannel)
        {
            IVideoGrabberNETEvents_OnTVChannelScanStartedEvent e = new IVideoGrabberNETEvents_OnTVChannelScanStartedEvent(minChannel, maxChannel);
            parent.RaiseOnOnTVChannelScanStarted(parent, e);
        }

        public virtual void OnTVChannelSelected(int channel, bool locked, int defaultVideoFrequency, int overriddenVideoFrequency, int tunerVideoFrequency, int tunerAudioFrequency)
        {
            // The six values go to the constructor in the interface's parameter order. Several
            // share the int type, so swapping two of them here would still compile and would
            // silently misreport frequencies.
            IVideoGrabberNETEvents_OnTVChannelSelectedEvent e = new IVideoGrabberNETEvents_OnTVChannelSelectedEvent(channel, locked, defaultVideoFrequency, overriddenVideoFrequency, tunerVideoFrequency, tunerAudioFrequency);
            parent.RaiseOnOnTVChannelSelected(parent, e);
        }

        public virtual void OnVideoCompressionSettings(bool canKeyFrameRate, bool canPFramesPerKeyFrame, bool canQuality, bool canWindowSize, bool canSpecifyDataRate, int defaultFrameRate, int defaultPFramesPerKey, double defaultQuality, int defaultWindowSize, int defaultDataRate)
        {
            // The same ordering rule applies, with more at risk: five bools and four ints in a row
            // could be swapped without any compiler error.
            IVideoGrabberNETEvents_OnVideoCompressionSettingsEvent e = new IVideoGrabberNETEvents_OnVideoCompressionSettingsEvent(canKeyFrameRate, canPFramesPerKeyFrame, canQuality, canWindowSize, canSpecifyDataRate, defaultFrameRate, defaultPFramesPerKey, defaultQuality, defaultWindowSize, defaultDataRate);
            parent.RaiseOnOnVideoCompressionSettings(parent, e);
        }

        public virtual void OnVideoDeviceSelected() { parent.RaiseOnOnVideoDeviceSelected(parent, EventArgs.Empty); }

        public virtual void OnVideoFromBitmapsNextFrameNeeded(bool firstSample)
        {
            IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent e = new IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent(firstSample);
            parent.RaiseOnOnVideoFromBitmapsNextFrameNeeded(parent, e);
        }

        public virtual void OnFrameOverlayUsingDIB(int frameBitmapHandle, uint frameNumber, double frameTime, int frameId)
        {
            // The bitmap handle is forwarded as a plain int. This class never dereferences or
            // releases it, so its lifetime is governed entirely by the caller of the callback.
            IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent e = new IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent(frameBitmapHandle, frameNumber, frameTime, frameId);
            parent.RaiseOnOnFrameOverlayUsingDIB(parent, e);
        }

        public virtual void OnFrameProgress(uint frameNumber, double frameTime, int frameId)
        {
            IVideoGrabberNETEvents_OnFrameProgressEvent e = new IVideoGrabberNETEvents_OnFrameProgressEvent(frameNumber, frameTime, frameId);
            parent.RaiseOnOnFrameProgress(parent, e);
        }

        public virtual void OnFrameProgress2(int frameInfo)
        {
            IVideoGrabberNETEvents_OnFrameProgress2Event e = new IVideoGrabberNETEvents_OnFrameProgress2Event(frameInfo);
            parent.RaiseOnOnFrameProgress2(parent, e);
        }

        public virtual void OnGraphBuilt() { parent.RaiseOnOnGraphBuilt(parent, EventArgs.Empty); }

        public virtual void OnInactive() { parent.RaiseOnOnInactive(parent, EventArgs.Empty); }

        public virtual void OnLastCommandCompleted() { parent.RaiseOnOnLastCommandCompleted(parent, EventArgs.Empty); }

        /// <summary>
        /// key is the only ref value in this callback. It is copied into e, any handler may change
        /// e.key, and after the raise the current e.key goes back to the caller. For example, key
        /// arrives as 65 and a handler sets e.key to 0, so the caller gets 0.
        /// </summary>
        public virtual void OnKeyPress(int videoWindow, ref short key, int physicalKey)
        {
            // The ref parameter is passed here by value, so handlers can only influence the caller
            // through e.key and not through the original variable.
            IVideoGrabberNETEvents_OnKeyPressEvent e = new IVideoGrabberNETEvents_OnKeyPressEvent(videoWindow, key, physicalKey);
            parent.RaiseOnOnKeyPress(parent, e);
            // This copy must come after the raise call. Placed earlier, it would return the
            // incoming key and lose every handler's change. If an exception escapes the raise
            // call, this line never runs and the caller keeps its original value.
            key = e.key;
        }

        public virtual void OnLog(TxLogType logType, string severity, string infoMsg)
        {
            IVideoGrabberNETEvents_OnLogEvent e = new IVideoGrabberNETEvents_OnLogEvent(logType, severity, infoMsg);
            parent.RaiseOnOnLog(parent, e);
        }

        public virtual void OnMotionDetected(double globalMotionRatio, int maxMotionCellX, int maxMotionCellY, int frameBitmapHandle, uint frameNumber, double frameTime, int frameId, ref bool captureFrame)
        {
            // captureFrame enters e together with the read-only frame data. Of all these values,
            // only captureFrame is read back.
            IVideoGrabberNETEvents_OnMotionDetectedEvent e = new IVideoGrabberNETEvents_OnMotionDetectedEvent(globalMotionRatio, maxMotionCellX, maxMotionCellY, frameBitmapHandle, frameNumber, frameTime, frameId, captureFrame);
            parent.RaiseOnOnMotionDetected(parent, e);
            // The write-back follows the raise. If several handlers are attached, the caller gets
            // whatever e.captureFrame holds after the last one has run.
            captureFrame = e.captureFrame;
        }

        public virtual void OnMotionNotDetected(int frameBitmapHandle, uint frameNumber, double frameTime, int frameId, ref bool captureFrame)
        {
            // This is the same pattern as the motion-detected callback, minus the motion figures.
            // captureFrame is the one value the caller sees changed.
            IVideoGrabberNETEvents_OnMotionNotDetectedEvent e = new IVideoGrabberNETEvents_OnMotionNotDetectedEvent(frameBitmapHandle, frameNumber, frameTime, frameId, captureFrame);
            parent.RaiseOnOnMotionNotDetected(parent, e);
            // The value comes back from e after the handlers return, so a handler that flips it
            // decides the answer passed back to the control.
            captureFrame = e.captureFrame;
        }

        public virtual void OnMouseDown(int videoWindow, TxMouseButton button, int x, int y)
        {
            IVideoGrabberNETEvents_OnMouseDownEvent e = new IVideoGrabberNETEvents_OnMouseDownEvent(videoWindow, button, x, y);
            parent.RaiseOnOnMouseDown(parent, e);
        }

        public virtual void OnMouseMove(int videoWindow, int x, int y)
        {
            IVideoGrabberNETEvents_OnMouseMoveEvent e = new IVideoGrabberNETEvents_OnMouseMoveEvent(videoWindow, x, y);
            parent.RaiseOnOnMouseMove(parent, e);
        }

        public virtual void OnMouseUp(int videoWindow, TxMouseButton button, int x, int y)
        {
            IVideoGrabberNETEvents_OnMouseUpEvent e = new IVideoGrabberNETEvents_OnMouseUpEvent(videoWindow, button, x, y);
            parent.RaiseOnOnMouseUp(parent, e);
        }

        public virtual void OnMouseWheel(int videoWindow, bool directionUp, int x, int y)
        {
            IVideoGrabberNETEvents_OnMouseWheelEvent e = new IVideoGrabberNETEvents_OnMouseWheelEvent(videoWindow, directionUp, x, y);
            parent.RaiseOnOnMouseWheel(parent, e);
        }

        public virtual void OnNoVideoDevices() { parent.RaiseOnOnNoVideoDevices(parent, EventArgs.Empty); }

        public virtual void OnPlayerBufferingData(bool startingToBuffer)
        {
            IVideoGrabberNETEvents_OnPlayerBufferingDataEvent e = new IVideoGrabberNETEvents_OnPlayerBufferingDataEvent(startingToBuffer);
            parent.RaiseOnOnPlayerBufferingData(parent, e);
        }

        public virtual void OnPlayerEndOfPlaylist() { parent.RaiseOnOnPlayerEndOfPlaylist(parent, EventArgs.Empty); }

        public virtual void OnPlayerEndOfStream() { parent.RaiseOnOnPlayerEndOfStream(parent, EventArgs.Empty); }

        public virtual void OnPlayerOpened() { parent.RaiseOnOnPlayerOpened(parent, EventArgs.Empty); }

        public virtual void OnPlayerUpdateTrackbarPosition(uint frameNumber, double frameTime, int frameId)
        {
            IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent e = new IVideoGrabberNETEvents_OnPlayerUpdateTrackbarPositionEvent(frameNumber, frameTime, frameId);
            parent.RaiseOnOnPlayerUpdateTrackbarPosition(parent, e);
        }

        public virtual void OnPreviewStarted() { parent.RaiseOnOnPreviewStarted(parent, EventArgs.Empty); }

        public virtual void OnPlayerStateChanged(TxPlayerState oldPlayerState, TxPlayerState newPlayerState)
        {
            IVideoGrabberNETEvents_OnPlayerStateChangedEvent e = new IVideoGrabberNETEvents_OnPlayerStateChangedEvent(oldPlayerState, newPlayerState);
            parent.RaiseOnOnPlayerStateChanged(parent, e);
        }

        /// <summary>
        /// There are two ref strings here. Both are seeded into e from the caller's values, exposed
        /// to handlers, and then copied back in a fixed order, userName first and then password.
        /// </summary>
        public virtual void OnAuthenticationNeeded(TxAuthenticationType authenticationType, string realm, string server, ref string userName, ref string password)
        {
            IVideoGrabberNETEvents_OnAuthenticationNeededEvent e = new IVideoGrabberNETEvents_OnAuthenticationNeededEvent(authenticationType, realm, server, userName, password);
            parent.RaiseOnOnAuthenticationNeeded(parent, e);
            // Both strings are copied back unconditionally, even if a handler set only one of
            // them. A handler that stores null in either field sends null back to the caller.
            userName = e.userName;
            password = e.password;
        }

        public virtual void OnRawAudioSample(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType formatType, int pFormat, int pWaveFormatEx, double sampleStartTime, double sampleStopTime)
        {
            // The pointer-like arguments are forwarded as ints together with their sizes. This
            // class never reads the sample memory, so any access to it happens inside handlers.
            IVideoGrabberNETEvents_OnRawAudioSampleEvent e = new IVideoGrabberNETEvents_OnRawAudioSampleEvent(pSampleBuffer, sampleBufferSize, sampleDataLength, formatType, pFormat, pWaveFormatEx, sampleStartTime, sampleStopTime);
            parent.RaiseOnOnRawAudioSample(parent, e);
        }

        public virtual void OnRawVideoSample(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType formatType, int pFormat, int pBitmapInfoHeader, double sampleStartTime, double sampleStopTime)
        {
            // This is the video counterpart of the raw audio callback, carrying a bitmap-info
            // header pointer instead of a wave format pointer. It is forwarded the same way, with
            // nothing read back.
            IVideoGrabberNETEvents_OnRawVideoSampleEvent e = new IVideoGrabberNETEvents_OnRawVideoSampleEvent(pSampleBuffer, sampleBufferSize, sampleDataLength, formatType, pFormat, pBitmapInfoHeader, sampleStartTime, sampleStopTime);
            parent.RaiseOnOnRawVideoSample(parent, e);
        }

        public virtual void OnRecordingCompleted(string fileName, bool success)
        {
            IVideoGrabberNETEvents_OnRecordingCompletedEvent e = new IVideoGrabberNETEvents_OnRecordingCompletedEvent(fileName, success);
            parent.RaiseOnOnRecordingCompleted(parent, e);
        }

        public virtual void OnRecordingPaused() { parent.RaiseOnOnRecordingPaused(parent, EventArgs.Empty); }

        public virtual void OnRecordingReadyToStart() { parent.RaiseOnOnRecordingReadyToStart(parent, EventArgs.Empty); }

        public virtual void OnRecordingStarted(string fileName)
        {
            IVideoGrabberNETEvents_OnRecordingStartedEvent e = new IVideoGrabberNETEvents_OnRecordingStartedEvent(fileName);
            parent.RaiseOnOnRecordingStarted(parent, e);
        }

        public virtual void OnReencodingCompleted(string sourceFile, string destFile, bool success)
        {
            IVideoGrabberNETEvents_OnReencodingCompletedEvent e = new IVideoGrabberNETEvents_OnReencodingCompletedEvent(sourceFile, destFile, success);
            parent.RaiseOnOnReencodingCompleted(parent, e);
        }

        public virtual void OnReencodingProgress(int percent, double position, double duration)
        {
            IVideoGrabberNETEvents_OnReencodingProgressEvent e = new IVideoGrabberNETEvents_OnReencodingProgressEvent(percent, position, duration);
            parent.RaiseOnOnReencodingProgress(parent, e);
        }

        public virtual void OnReencodingStarted(string sourceFile, string destFile)
        {
            IVideoGrabberNETEvents_OnReencodingStartedEvent e = new IVideoGrabberNETEvents_OnReencodingStartedEvent(sourceFile, destFile);
            parent.RaiseOnOnReencodingStarted(parent, e);
        }

        public virtual void OnResize() { parent.RaiseOnOnResize(parent, EventArgs.Empty); }

        public virtual void OnCanResize(int newWidth, int newHeight, ref bool resize)
        {
            // resize is seeded into e from the caller's value. Handlers can override it through
            // e.resize.
            IVideoGrabberNETEvents_OnCanResizeEvent e = new IVideoGrabberNETEvents_OnCanResizeEvent(newWidth, newHeight, resize);
            parent.RaiseOnOnCanResize(parent, e);
            // After the raise, the caller's resize becomes e.resize. For example, it arrives true
            // and a handler sets e.resize to false, so the control receives false.
            resize = e.resize;
        }

        public virtual void OnConstrainedResize(ref int minWidth, ref int minHeight, ref int maxWidth, ref int maxHeight)
        {
            // All four bounds are ref values and are seeded into e together. Handlers can adjust
            // any subset of them before the read-back.
            IVideoGrabberNETEvents_OnConstrainedResizeEvent e = new IVideoGrabberNETEvents_OnConstrainedResizeEvent(minWidth, minHeight, maxWidth, maxHeight);
            parent.RaiseOnOnConstrainedResize(parent, e);
            // All four values are read back in sequence, whether or not a handler touched them.
            // For example, minWidth arrives as 0 and a handler sets e.minWidth to 320, so the
            // caller sees 320, while the other three get whatever e holds.
            minWidth = e.minWidth;
            minHeight = e.minHeight;
            maxWidth = e.maxWidth;
            maxHeight = e.maxHeight;
        }

        public virtual void OnAVIDurationUpdated(string fileName, uint frames, double frameRate, double duration)
        {
            IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent e = new IVideoGrabberNETEvents_OnAVIDurationUpdatedEvent(fileName, frames, frameRate, duration);
            parent.RaiseOnOnAVIDurationUpdated(parent, e);
        }

        public virtual void OnAudioDeviceSelected() { parent.RaiseOnOnAudioDeviceSelected(parent, EventArgs.Empty); }

        public virtual void OnAudioPeak(double left_Percent, double left_DB, double right_Percent, double right_DB)
        {
            // The four peak values go in as left percent, left dB, right percent, right dB.
            // Because all four are doubles, that order is not checked by the compiler.
            IVideoGrabberNETEvents_OnAudioPeakEvent e = new IVideoGrabberNETEvents_OnAudioPeakEvent(left_Percent, left_DB, right_Percent, right_DB);
            parent.RaiseOnOnAudioPeak(parent, e);
        }

        public virtual void OnBacktimedFramesCountReached() { parent.RaiseOnOnBacktimedFramesCountReached(parent, EventArgs.Empty); }

        public virtual void OnBitmapsLoadingProgress(int percent, double position, double duration, string comment)
        {
            // comment is a string passed through as a reference; a null arrives in e as null. None
            // of the values is read back.
            IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent e = new IVideoGrabberNETEvents_OnBitmapsLoadingProgressEvent(percent, position, duration, comment);
            parent.RaiseOnOnBitmapsLoadingProgress(parent, e);
        }

        public virtual void OnClick() { parent.RaiseOnOnClick(parent, EventArgs.Empty); }

        public virtual void OnDblClick() { parent.RaiseOnOnDblClick(parent, EventArgs.Empty); }

        public virtual void OnClientConnection(bool connected, string clientInfo)
        {
            IVideoGrabberNETEvents_OnClientConnectionEvent e = new IVideoGrabberNETEvents_OnClientConnectionEvent(connected, clientInfo);
            parent.RaiseOnOnClientConnection(parent, e);
        }

        public virtual void OnColorKeyChange(uint colorKey)
        {
            IVideoGrabberNETEvents_OnColorKeyChangeEvent e = new IVideoGrabberNETEvents_OnColorKeyChangeEvent(colorKey);
            parent.RaiseOnOnColorKeyChange(parent, e);
        }

        public virtual void OnCopyPreallocDataCompleted(string sourceFile, string destFile, bool success)
        {
            // The completed, progress and started callbacks for copying follow the plain pattern:
            // only forwarding, with no ref values returned.
            IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent e = new IVideoGrabberNETEvents_OnCopyPreallocDataCompletedEvent(sourceFile, destFile, success);
            parent.RaiseOnOnCopyPreallocDataCompleted(parent, e);
        }

        public virtual void OnCopyPreallocDataProgress(int percent, double position, double duration)
        {
            IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent e = new IVideoGrabberNETEvents_OnCopyPreallocDataProgressEvent(percent, position, duration);
            parent.RaiseOnOnCopyPreallocDataProgress(parent, e);
        }

        public virtual void OnCopyPreallocDataStarted(string sourceFile, string destFile)
        {
            IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent e = new IVideoGrabberNETEvents_OnCopyPreallocDataStartedEvent(sourceFile, destFile);
            parent.RaiseOnOnCopyPreallocDataStarted(parent, e);
        }

        public virtual void OnCreatePreallocFileCompleted(string fileName, bool success)
        {
            IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent e = new IVideoGrabberNETEvents_OnCreatePreallocFileCompletedEvent(fileName, success);
            parent.RaiseOnOnCreatePreallocFileCompleted(parent, e);
        }

        public virtual void OnCreatePreallocFileProgress(int percent, double position, double duration)
        {
            IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent e = new IVideoGrabberNETEvents_OnCreatePreallocFileProgressEvent(percent, position, duration);
            parent.RaiseOnOnCreatePreallocFileProgress(parent, e);
        }

        public virtual void OnCreatePreallocFileStarted(string fileName)
        {
            IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent e = new IVideoGrabberNETEvents_OnCreatePreallocFileStartedEvent(fileName);
            parent.RaiseOnOnCreatePreallocFileStarted(parent, e);
        }

        public virtual void OnDeviceArrivalOrRemoval(bool isDeviceArrival, bool isVideoDevice, string deviceName, int deviceIndex)
        {
            // The two leading bools are positional and have the same type, so their order in this
            // constructor call is not checked by the compiler.
            IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent e = new IVideoGrabberNETEvents_OnDeviceArrivalOrRemovalEvent(isDeviceArrival, isVideoDevice, deviceName, deviceIndex);
            parent.RaiseOnOnDeviceArrivalOrRemoval(parent, e);
        }

        public virtual void OnDeviceLost() { parent.RaiseOnOnDeviceLost(parent, EventArgs.Empty); }

        public virtual void OnDeviceReconnecting() { parent.RaiseOnOnDeviceReconnecting(parent, EventArgs.Empty); }

        public virtual void OnDeviceReconnected() { parent.RaiseOnOnDeviceReconnected(parent, EventArgs.Empty); }

        public virtual void OnDirectNetworkStreamingHostUrl(string hostUrl, string hostName, int hostPort)
        {
            IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent e = new IVideoGrabberNETEvents_OnDirectNetworkStreamingHostUrlEvent(hostUrl, hostName, hostPort);
            parent.RaiseOnOnDirectNetworkStreamingHostUrl(parent, e);
        }

        public virtual void OnDiskFull() { parent.RaiseOnOnDiskFull(parent, EventArgs.Empty); }

        public virtual void OnDVDiscontinuity(ref bool deliverNewFrame)
        {
            // deliverNewFrame is seeded into e, and handlers decide its final value.
            IVideoGrabberNETEvents_OnDVDiscontinuityEvent e = new IVideoGrabberNETEvents_OnDVDiscontinuityEvent(deliverNewFrame);
            parent.RaiseOnOnDVDiscontinuity(parent, e);
            // The caller's deliverNewFrame is replaced with e.deliverNewFrame once all handlers
            // have returned.
            deliverNewFrame = e.deliverNewFrame;
        }

        public virtual void OnDVCommandCompleted(int __MIDL_0012)
        {
            // __MIDL_0012 is forwarded unchanged as the sole constructor argument.
            IVideoGrabberNETEvents_OnDVCommandCompletedEvent e = new IVideoGrabberNETEvents_OnDVCommandCompletedEvent(__MIDL_0012);
            parent.RaiseOnOnDVCommandCompleted(parent, e);
        }

        public virtual void OnEnumerateWindows(string windowCaption, int windowHandle, ref bool selectWindow)
        {
            // This callback works per window. Each enumerated window gets its own call and its own
            // e, so a handler's choice for one window does not carry over to the next.
            IVideoGrabberNETEvents_OnEnumerateWindowsEvent e = new IVideoGrabberNETEvents_OnEnumerateWindowsEvent(windowCaption, windowHandle, selectWindow);
            parent.RaiseOnOnEnumerateWindows(parent, e);
            // selectWindow returns from e after the raise. The caller learns, window by window,
            // what the handlers chose.
            selectWindow = e.selectWindow;
        }

        public virtual void OnFilterSelected(int selectedFilterIndex, string selectedFilterName)
        {
            IVideoGrabberNETEvents_OnFilterSelectedEvent e = new IVideoGrabberNETEvents_OnFilterSelectedEvent(selectedFilterIndex, selectedFilterName);
            parent.RaiseOnOnFilterSelected(parent, e);
        }

        public virtual void OnFirstFrameReceived() { parent.RaiseOnOnFirstFrameReceived(parent, EventArgs.Empty); }

        public virtual void OnFrameBitmap(double sampleTime, int width, int height, int stride, int srcGDIBitmapHandle)
        {
            // The GDI bitmap handle and its geometry are forwarded together. stride is passed as
            // given and is not derived here from width.
            IVideoGrabberNETEvents_OnFrameBitmapEvent e = new IVideoGrabberNETEvents_OnFrameBitmapEvent(sampleTime, width, height, stride, srcGDIBitmapHandle);
            parent.RaiseOnOnFrameBitmap(parent, e);
        }

        public virtual void OnFrameCaptureCompleted(int imageBufferAddress, int width, int height)
        {
            // The image buffer address is forwarded as an int alongside its dimensions. This class
            // never reads or frees that buffer.
            IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent e = new IVideoGrabberNETEvents_OnFrameCaptureCompletedEvent(imageBufferAddress, width, height);
            parent.RaiseOnOnFrameCaptureCompleted(parent, e);
        }

        public virtual void OnFrameOverlayUsingDC(double sampleTime, int dc, int __MIDL_0010)
        {
            // dc and __MIDL_0010 are passed through unchanged. Nothing is read back, so drawing
            // done by handlers through dc is their only effect on the control.
            IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent e = new IVideoGrabberNETEvents_OnFrameOverlayUsingDCEvent(sampleTime, dc, __MIDL_0010);
            parent.RaiseOnOnFrameOverlayUsingDC(parent, e);
        }
    }
}
