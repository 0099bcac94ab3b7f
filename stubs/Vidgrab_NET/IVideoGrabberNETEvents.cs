// Stands in for the IVideoGrabberNETEvents dispatch interface of the video grabber control's interop
// assembly (Vidgrab_NET): the 74 events the AxVidgrab_NET wrapper's multicaster receives.
namespace Vidgrab_NET
{
    /// <summary>
    /// Unlike the interop assembly's event interface, which carries ComImport, Guid and
    /// InterfaceIsIDispatch attributes and a DispId on each method, this one is a plain interface.
    /// That gives COM no dispatch ids for routing events to a sink, so it can only be implemented
    /// and called from .NET code, as the tests do with the multicaster.
    /// </summary>
    public interface IVideoGrabberNETEvents
    {
        void OnReinitializing();
        void OnResizeVideo(int sourceWidth, int sourceHeight);
        void OnTextOverlayScrollingCompleted(int textOverlayIndex);
        void OnThreadSync(TxThreadSyncPoint threadSyncPoint);
        void OnTVChannelScanCompleted();
        void OnTVChannelScanStarted(int minChannel, int maxChannel);
        void OnTVChannelSelected(int channel, bool locked, int defaultVideoFrequency, int overriddenVideoFrequency, int tunerVideoFrequency, int tunerAudioFrequency);
        void OnVideoCompressionSettings(bool canKeyFrameRate, bool canPFramesPerKeyFrame, bool canQuality, bool canWindowSize, bool canSpecifyDataRate, int defaultFrameRate, int defaultPFramesPerKey, double defaultQuality, int defaultWindowSize, int defaultDataRate);
        void OnVideoDeviceSelected();
        void OnVideoFromBitmapsNextFrameNeeded(bool firstSample);
        void OnFrameOverlayUsingDIB(int frameBitmapHandle, uint frameNumber, double frameTime, int frameId);
        void OnFrameProgress(uint frameNumber, double frameTime, int frameId);
        void OnFrameProgress2(int frameInfo);
        void OnGraphBuilt();
        void OnInactive();
        void OnLastCommandCompleted();
        void OnKeyPress(int videoWindow, ref short key, int physicalKey);
        void OnLog(TxLogType logType, string severity, string infoMsg);
        void OnMotionDetected(double globalMotionRatio, int maxMotionCellX, int maxMotionCellY, int frameBitmapHandle, uint frameNumber, double frameTime, int frameId, ref bool captureFrame);
        void OnMotionNotDetected(int frameBitmapHandle, uint frameNumber, double frameTime, int frameId, ref bool captureFrame);
        void OnMouseDown(int videoWindow, TxMouseButton button, int x, int y);
        void OnMouseMove(int videoWindow, int x, int y);
        void OnMouseUp(int videoWindow, TxMouseButton button, int x, int y);
        void OnMouseWheel(int videoWindow, bool directionUp, int x, int y);
        void OnNoVideoDevices();
        void OnPlayerBufferingData(bool startingToBuffer);
        void OnPlayerEndOfPlaylist();
        void OnPlayerEndOfStream();
        void OnPlayerOpened();
        void OnPlayerUpdateTrackbarPosition(uint frameNumber, double frameTime, int frameId);
        void OnPreviewStarted();
        void OnPlayerStateChanged(TxPlayerState oldPlayerState, TxPlayerState newPlayerState);
        void OnAuthenticationNeeded(TxAuthenticationType authenticationType, string realm, string server, ref string userName, ref string password);
        void OnRawAudioSample(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType formatType, int pFormat, int pWaveFormatEx, double sampleStartTime, double sampleStopTime);
        void OnRawVideoSample(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType formatType, int pFormat, int pBitmapInfoHeader, double sampleStartTime, double sampleStopTime);
        void OnRecordingCompleted(string fileName, bool success);
        void OnRecordingPaused();
        void OnRecordingReadyToStart();
        void OnRecordingStarted(string fileName);
        void OnReencodingCompleted(string sourceFile, string destFile, bool success);
        void OnReencodingProgress(int percent, double position, double duration);
        void OnReencodingStarted(string sourceFile, string destFile);
        void OnResize();
        void OnCanResize(int newWidth, int newHeight, ref bool resize);
        void OnConstrainedResize(ref int minWidth, ref int minHeight, ref int maxWidth, ref int maxHeight);
        void OnAVIDurationUpdated(string fileName, uint frames, double frameRate, double duration);
        void OnAudioDeviceSelected();
        void OnAudioPeak(double left_Percent, double left_DB, double right_Percent, double right_DB);
        void OnBacktimedFramesCountReached();
        void OnBitmapsLoadingProgress(int percent, double position, double duration, string comment);
        void OnClick();
        void OnDblClick();
        void OnClientConnection(bool connected, string clientInfo);
        void OnColorKeyChange(uint colorKey);
        void OnCopyPreallocDataCompleted(string sourceFile, string destFile, bool success);
        void OnCopyPreallocDataProgress(int percent, double position, double duration);
        void OnCopyPreallocDataStarted(string sourceFile, string destFile);
        void OnCreatePreallocFileCompleted(string fileName, bool success);
        void OnCreatePreallocFileProgress(int percent, double position, double duration);
        void OnCreatePreallocFileStarted(string fileName);
        void OnDeviceArrivalOrRemoval(bool isDeviceArrival, bool isVideoDevice, string deviceName, int deviceIndex);
        void OnDeviceLost();
        void OnDeviceReconnecting();
        void OnDeviceReconnected();
        void OnDirectNetworkStreamingHostUrl(string hostUrl, string hostName, int hostPort);
        void OnDiskFull();
        void OnDVDiscontinuity(ref bool deliverNewFrame);
        void OnDVCommandCompleted(int __MIDL_0012);
        void OnEnumerateWindows(string windowCaption, int windowHandle, ref bool selectWindow);
        void OnFilterSelected(int selectedFilterIndex, string selectedFilterName);
        void OnFirstFrameReceived();
        void OnFrameBitmap(double sampleTime, int width, int height, int stride, int srcGDIBitmapHandle);
        void OnFrameCaptureCompleted(int imageBufferAddress, int width, int height);
        void OnFrameOverlayUsingDC(double sampleTime, int dc, int __MIDL_0010);
    }
}
