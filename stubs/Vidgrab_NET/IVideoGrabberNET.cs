// Stands in for the IVideoGrabberNET interface of the video grabber control's interop assembly
// (Vidgrab_NET): only the members the AxVidgrab_NET wrapper calls on its ocx field.
using System.Drawing;
namespace Vidgrab_NET
{
    public interface IVideoGrabberNET
    {
        double GetPlayerDuration();
        double GetPlayerFrameCount();
        double GetPlayerFramePosition();
        double GetPlayerTimePosition();
        double GetPlayerFrameRate();
        TxPlayerState GetPlayerState();
        int GetRecordingBacktimedFramesCount();
        bool GetRecordingCanPause();
        double GetRecordingDuration();
        string GetRecordingFourCC();
        int GetRecordingHeight();
        int GetRecordingWidth();
        double GetReencodingStartFrame();
        double GetReencodingStartTime();
        int GetDroppedFrameCount();
        int GetDisplay_VideoWindowHandle();
        int GetDualDisplay_VideoWindowHandle();
        string GetAudioCompressors();
        int GetAudioCompressorsCount();
        string GetAudioDevices();
        int GetAudioDevicesCount();
        string GetAudioRenderers();
        int GetAudioRenderersCount();
        int GetDualDisplay_VideoHeight();
        int GetDualDisplay_VideoWidth();
        TxFrameGrabberRGBFormat GetFrameGrabberCurrentRGBFormat();
        bool GetHoldRecording();
        int GetImageOverlaySelector();
        double GetImageRatio();
        bool GetInFrameProgressEvent();
        bool GetIsAnalogVideoDecoderAvailable();
        bool GetIsAudioCrossbarAvailable();
        TxTriState GetIsAudioInputBalanceAvailable();
        bool GetIsCameraControlAvailable();
        bool GetIsDigitalVideoIn();
        bool GetIsDVCommandAvailable();
        bool GetIsHorizontalSyncLocked();
        bool GetIsMpegStream();
        TxTriState GetIsPlayerAudioStreamAvailable();
        TxTriState GetIsPlayerVideoStreamAvailable();
        bool GetIsRecordingPaused();
        bool GetTimeCodeReaderAvailable();
        bool GetIsTVAudioAvailable();
        bool GetIsTVAutoTuneRunning();
        bool GetIsTVTunerAvailable();
        bool GetIsVideoControlAvailable();
        TxCursors GetBusyCursor();
        void SetBusyCursor(TxCursors value);
        TxCursors GetVideoCursor();
        void SetVideoCursor(TxCursors value);
        TxCursors GetNormalCursor();
        void SetNormalCursor(TxCursors value);
        string GetAnalogVideoStandards();
        int GetAnalogVideoStandardsCount();
        int GetBufferCount();
        string GetASFProfiles();
        int GetASFProfilesCount();
        int GetAudioBalance();
        string GetAudioCompressorName();
        int GetAudioInputBalance();
        int GetAudioInputLevel();
        bool GetAudioInputMono();
        string GetAudioInputs();
        int GetAudioInputsCount();
        string GetAudioDeviceName();
        string GetAudioFormats();
        string GetAudioRendererName();
        int GetAudioVolume();
        bool GetBusy();
        int GetCropping_YMax();
        int GetCropping_XMax();
        double GetCurrentFrameRate();
        TxCurrentState GetCurrentState();
        double GetDeliveredFrames();
        string GetDirectShowFilters();
        int GetDirectShowFiltersCount();
        int GetDisplay_VideoHeight();
        int GetDisplay_VideoWidth();
        TxApplicationPriority ApplicationPriority { get; set; }
        int ASFAudioBitRate { get; set; }
        int ASFAudioChannels { get; set; }
        int ASFBufferWindow { get; set; }
        TxASFDeinterlaceMode ASFDeinterlaceMode { get; set; }
        bool ASFFixedFrameRate { get; set; }
        string ASFMediaServerPublishingPoint { get; set; }
        string ASFMediaServerTemplatePublishingPoint { get; set; }
        bool ASFMediaServerRemovePublishingPointAfterDisconnect { get; set; }
        int ASFNetworkPort { get; set; }
        int ASFNetworkMaxUsers { get; set; }
        int ASFProfile { get; set; }
        string ASFProfileFromCustomFile { get; set; }
        TxASFProfileVersion ASFProfileVersion { get; set; }
        int ASFVideoBitRate { get; set; }
        double ASFVideoFrameRate { get; set; }
        int ASFVideoHeight { get; set; }
        int ASFVideoMaxKeyFrameSpacing { get; set; }
        int ASFVideoQuality { get; set; }
        int ASFVideoWidth { get; set; }
        double AspectRatioToUse { get; set; }
        bool AssociateAudioAndVideoDevices { get; set; }
        bool AVIDurationUpdated { get; set; }
        TxAudioChannelRenderMode AudioChannelRenderMode { get; set; }
        int AudioCompressor { get; set; }
        int AudioDevice { get; set; }
        bool AudioDeviceRendering { get; set; }
        TxAudioFormat AudioFormat { get; set; }
        int AudioInput { get; set; }
        bool AudioPeakEvent { get; set; }
        bool AudioRecording { get; set; }
        int AudioRenderer { get; set; }
        int AudioStreamNumber { get; set; }
        bool AudioSyncAdjustmentEnabled { get; set; }
        int AudioSyncAdjustment { get; set; }
        TxAudioSource AudioSource { get; set; }
        bool AutoConnectRelatedPins { get; set; }
        void ClearHeaderAttributes();
        void ClosePlayer();
        void ContinueProcessing();
        int GetLastFrameAsHBITMAP(int bufferIndex, bool withOverlays, int srcLeftLocation, int srcTopLocation, int srcWidth, int srcHeight, int destWidth, int destHeight, int bitmapColorBitCount);
        bool CreatePreallocCapFile();
        double DVDInfo(string dVDRootDirectory, TxDVDInfoType dVDInfoType, int titleNumber);
        void Display_SetLocation(int windowLeft, int windowTop, int windowWidth, int windowHeight);
        int GetVideoSourcesCount();
        string GetVideoSubtypes();
        int GetVideoSubtypesCount();
        void SetAudioBalance(int value);
        void SetAudioInputBalance(int value);
        void SetAudioInputLevel(int value);
        void SetAudioInputMono(bool value);
        void SetAudioVolume(int value);
        void SetBufferCount(int value);
        void SetHoldRecording(bool value);
        void SetImageOverlaySelector(int value);
        void SetMpegStreamType(TxMpegStreamType value);
        void SetPlaylistIndex(int value);
        void SetPlayerDuration(double value);
        void SetPlayerFramePosition(double value);
        void SetPlayerTimePosition(double value);
        void SetRecordingBacktimedFramesCount(int value);
        void SetRecordingCanPause(bool value);
        void SetReencodingStartFrame(double value);
        void SetReencodingStartTime(double value);
        void SetReencodingStopFrame(double value);
        void SetReencodingStopTime(double value);
        void SetSendToDV_DeviceIndex(int value);
        void SetSpeakerBalance(int value);
        void SetSpeakerVolume(int value);
        void SetTextOverlaySelector(int value);
        void SetTVChannel(int value);
        void SetTVCountryCode(int value);
        void SetTVTunerInputType(TxTunerInputType value);
        void SetTunerMode(TxTunerMode value);
        void SetVCRHorizontalLocking(bool value);
        int GetTextOverlay_Font();
        double GetReencodingStopFrame();
        double GetReencodingStopTime();
        int GetSendToDV_DeviceIndex();
        int GetSpeakerBalance();
        int GetSpeakerVolume();
        string GetStreamingURL();
        string GetSystemTempPath();
        int GetTextOverlaySelector();
        int GetTVChannel();
        int GetTVCountryCode();
        TxTunerInputType GetTVTunerInputType();
        TxTunerMode GetTunerMode();
        int GetUniqueID();
        bool GetVCRHorizontalLocking();
        string GetVideoCompressorName();
        string GetVideoCompressors();
        int GetVideoCompressorsCount();
        string GetVideoDevices();
        string GetVideoDevicesId();
        int GetVideoDevicesCount();
        string GetVideoFormats();
        int GetVideoFormatsCount();
        string GetVideoInputs();
        int GetVideoInputsCount();
        string GetVideoDeviceName();
        string GetVideoSizes();
        int GetVideoSizesCount();
        int GetVideoHeight();
        int GetVideoHeight_PreferredAspectRatio();
        int GetVideoWidth();
        int GetVideoWidth_PreferredAspectRatio();
        string GetVideoSources();
        bool GetIsVideoCrossbarAvailable();
        bool GetIsVideoQualityAvailable();
        bool GetIsVideoPortAvailable();
        bool GetIsVideoInterlaced();
        bool GetIsWDMVideoDriver();
        string GetLast_BurstFrameCapture_FileName();
        string GetLast_CaptureFrameTo_FileName();
        string GetLast_Recording_FileName();
        string GetLast_Clip_Played();
        double GetMotionDetector_GlobalMotionRatio();
        int GetMotionDetector_GridXCount();
        int GetMotionDetector_GridYCount();
        bool GetMotionDetector_IsGridValid();
        TxMpegStreamType GetMpegStreamType();
        string GetMultiplexerName();
        string GetMultiplexers();
        int GetMultiplexersCount();
        int GetPlaylistIndex();
        int RecordingWidth { get; }
        int SendToDV_DeviceIndex { get; set; }
        int SpeakerBalance { get; set; }
        int SpeakerVolume { get; set; }
        string StreamingURL { get; }
        string SystemTempPath { get; }
        int TextOverlay_Font { get; set; }
        int TextOverlay_Selector { get; set; }
        int TVChannel { get; set; }
        int TVCountryCode { get; set; }
        TxTunerInputType TVTunerInputType { get; set; }
        TxTunerMode TunerMode { get; set; }
        int UniqueID { get; }
        bool VCRHorizontalLocking { get; set; }
        string VideoCompressorName { get; }
        string VideoCompressors { get; }
        int VideoCompressorsCount { get; }
        string VideoFormats { get; }
        int VideoFormatsCount { get; }
        string VideoInputs { get; }
        int VideoInputsCount { get; }
        string VideoDeviceName { get; }
        string VideoDevices { get; }
        string VideoDevicesId { get; }
        int VideoDevicesCount { get; }
        int VideoHeight { get; }
        int VideoHeight_PreferredAspectRatio { get; }
        int VideoWidth { get; }
        int VideoWidth_PreferredAspectRatio { get; }
        string VideoSizes { get; }
        int VideoSizesCount { get; }
        string VideoSources { get; }
        int VideoSourcesCount { get; }
        string VideoSubtypes { get; }
        int VideoSubtypesCount { get; }
        TxAlignment Alignment { get; set; }
        string Caption { get; set; }
        uint Color { get; set; }
        bool Enabled { get; set; }
        bool FullRepaint { get; set; }
        bool ParentColor { get; set; }
        bool Visible { get; set; }
        bool AdjustOverlayAspectRatio { get; set; }
        bool AdjustPixelAspectRatio { get; set; }
        TxAero Aero { get; set; }
        int AnalogVideoStandard { get; set; }
        int ImageOverlaySelector { get; set; }
        double ImageRatio { get; }
        bool InFrameProgressEvent { get; }
        bool IsAnalogVideoDecoderAvailable { get; }
        bool IsAudioCrossbarAvailable { get; }
        TxTriState IsAudioInputBalanceAvailable { get; }
        bool IsCameraControlAvailable { get; }
        bool IsDigitalVideoIn { get; }
        bool IsDVCommandAvailable { get; }
        bool IsHorizontalSyncLocked { get; }
        bool IsMpegStream { get; }
        TxTriState IsPlayerAudioStreamAvailable { get; }
        TxTriState IsPlayerVideoStreamAvailable { get; }
        bool IsRecordingPaused { get; }
        bool IsTimeCodeReaderAvailable { get; }
        bool IsTVTunerAvailable { get; }
        bool IsTVAutoTuneRunning { get; }
        bool IsTVAudioAvailable { get; }
        bool IsVideoControlAvailable { get; }
        bool IsVideoCrossbarAvailable { get; }
        bool IsVideoInterlaced { get; }
        bool IsVideoQualityAvailable { get; }
        bool IsVideoPortAvailable { get; }
        bool IsWDMVideoDriver { get; }
        string Last_BurstFrameCapture_FileName { get; }
        string Last_CaptureFrameTo_FileName { get; }
        string Last_Recording_FileName { get; }
        string Last_Clip_Played { get; }
        double MotionDetector_GlobalMotionRatio { get; }
        int MotionDetector_GridXCount { get; }
        int MotionDetector_GridYCount { get; }
        bool MotionDetector_IsGridValid { get; }
        TxMpegStreamType MpegStreamType { get; set; }
        string MultiplexerName { get; }
        string Multiplexers { get; }
        int MultiplexersCount { get; }
        int PlaylistIndex { get; set; }
        string PlayerAudioCodec { get; }
        double PlayerDuration { get; set; }
        double PlayerFrameCount { get; }
        double PlayerFramePosition { get; set; }
        int PlayerOpenProgressPercent { get; }
        TxPlayerState PlayerState { get; }
        double PlayerTimePosition { get; set; }
        double PlayerFrameRate { get; }
        string PlayerVideoCodec { get; }
        int RecordingBacktimedFramesCount { get; set; }
        bool RecordingCanPause { get; set; }
        int RecordingHeight { get; }
        TxAutoFileName AutoFileName { get; set; }
        string AutoFileNameDateTimeFormat { get; set; }
        int AutoFileNameMinDigits { get; set; }
        string AutoFilePrefix { get; set; }
        bool AutoRefreshPreview { get; set; }
        bool AutoStartPlayer { get; set; }
        bool AVIFormatOpenDML { get; set; }
        bool AVIFormatOpenDMLCompatibilityIndex { get; set; }
        uint BackgroundColor { get; set; }
        TxBorderStyle BorderStyle { get; set; }
        int BurstCount { get; set; }
        int BurstInterval { get; set; }
        bool BurstMode { get; set; }
        TxFrameCaptureDest BurstType { get; set; }
        bool CameraControlSettings { get; set; }
        string CaptureFileExt { get; set; }
        uint ColorKey { get; set; }
        bool ColorKeyEnabled { get; set; }
        TxCompressionMode CompressionMode { get; set; }
        TxCompressionType CompressionType { get; set; }
        bool Display_Active { get; set; }
        bool Display_AlphaBlendEnabled { get; set; }
        int Display_AlphaBlendValue { get; set; }
        bool Display_AutoSize { get; set; }
        TxAspectRatio Display_AspectRatio { get; set; }
        bool Display_Embedded { get; set; }
        bool Display_FullScreen { get; set; }
        int Display_Height { get; set; }
        int Display_Left { get; set; }
        int Display_Monitor { get; set; }
        bool Display_MouseMovesWindow { get; set; }
        int Display_PanScanRatio { get; set; }
        bool Display_StayOnTop { get; set; }
        int Display_Top { get; set; }
        bool Display_TransparentColorEnabled { get; set; }
        int Display_TransparentColorValue { get; set; }
        bool Display_VideoPortEnabled { get; set; }
        bool Display_Visible { get; set; }
        int Cropping_X { get; set; }
        int Cropping_Y { get; set; }
        double Cropping_Zoom { get; set; }
        bool FixFlickerOrBlackCapture { get; set; }
        bool FrameCaptureWithoutOverlay { get; set; }
        int FrameCaptureHeight { get; set; }
        int FrameCaptureWidth { get; set; }
        int FrameCaptureZoomSize { get; set; }
        TxFrameGrabber FrameGrabber { get; set; }
        TxFrameGrabberRGBFormat FrameGrabberRGBFormat { get; set; }
        bool FrameNumberStartsFromZero { get; set; }
        double FrameRate { get; set; }
        bool ImageOverlay_AlphaBlend { get; set; }
        int ImageOverlay_AlphaBlendValue { get; set; }
        bool ImageOverlay_ChromaKey { get; set; }
        int ImageOverlay_ChromaKeyLeewayPercent { get; set; }
        int ImageOverlay_ChromaKeyRGBColor { get; set; }
        int ImageOverlay_Height { get; set; }
        int ImageOverlay_LeftLocation { get; set; }
        double ImageOverlay_RotationAngle { get; set; }
        bool ImageOverlay_StretchToVideoSize { get; set; }
        int ImageOverlay_TopLocation { get; set; }
        bool ImageOverlay_Transparent { get; set; }
        int ImageOverlay_TransparentColorValue { get; set; }
        bool ImageOverlay_UseTransparentColor { get; set; }
        int ImageOverlay_Width { get; set; }
        bool ImageOverlayEnabled { get; set; }
        string IPCameraURL { get; set; }
        TxJPEGPerformance JPEGPerformance { get; set; }
        bool JPEGProgressiveDisplay { get; set; }
        int JPEGQuality { get; set; }
        string LicenseString { get; set; }
        bool LogoDisplayed { get; set; }
        TxLogoLayout LogoLayout { get; set; }
        int MixAudioSamples_CurrentSourceLevel { get; set; }
        int MixAudioSamples_ExternalSourceLevel { get; set; }
        int Mixer_MosaicColumns { get; set; }
        int ScreenRecordingMonitor { get; set; }
        bool ScreenRecordingNonVisibleWindows { get; set; }
        bool ScreenRecordingThroughClipboard { get; set; }
        bool ScreenRecordingWithCursor { get; set; }
        bool ShapeOverlayEnabled { get; set; }
        bool SpeakerControl { get; set; }
        string StoragePath { get; set; }
        bool StoreDeviceSettingsInRegistry { get; set; }
        TxSynchronizationRole SynchronizationRole { get; set; }
        bool Synchronized { get; set; }
        bool SyncCommands { get; set; }
        TxSyncPreview SyncPreview { get; set; }
        bool TextOverlay_Enabled { get; set; }
        int TextOverlay_Left { get; set; }
        int TextOverlay_Top { get; set; }
        int TextOverlay_Right { get; set; }
        bool TextOverlay_Scrolling { get; set; }
        int TextOverlay_ScrollingSpeed { get; set; }
        bool TextOverlay_Shadow { get; set; }
        uint TextOverlay_ShadowColor { get; set; }
        TxCardinalDirection TextOverlay_ShadowDirection { get; set; }
        uint TextOverlay_BkColor { get; set; }
        TxTextOverlayAlign TextOverlay_Align { get; set; }
        uint TextOverlay_FontColor { get; set; }
        string TextOverlay_String { get; set; }
        bool TextOverlay_Transparent { get; set; }
        string ThirdPartyDeinterlacer { get; set; }
        bool TranslateMouseCoordinates { get; set; }
        bool TVUseFrequencyOverrides { get; set; }
        int TunerFrequency { get; set; }
        bool UseClock { get; set; }
        string Version { get; set; }
        int VideoDevice { get; set; }
        int VideoCompression_DataRate { get; set; }
        int VideoCompression_KeyFrameRate { get; set; }
        int VideoCompression_PFramesPerKeyFrame { get; set; }
        double VideoCompression_Quality { get; set; }
        int VideoCompression_WindowSize { get; set; }
        int VideoCompressor { get; set; }
        bool VideoControlSettings { get; set; }
        int VideoFormat { get; set; }
        TxFileSort VideoFromImages_BitmapsSortedBy { get; set; }
        bool VideoFromImages_RepeatIndefinitely { get; set; }
        string VideoFromImages_SourceDirectory { get; set; }
        string VideoFromImages_TemporaryFile { get; set; }
        int VideoInput { get; set; }
        int VideoProcessing_Brightness { get; set; }
        int VideoProcessing_Contrast { get; set; }
        TxVideoDeinterlacing VideoProcessing_Deinterlacing { get; set; }
        bool VideoProcessing_FlipHorizontal { get; set; }
        bool VideoProcessing_FlipVertical { get; set; }
        bool VideoProcessing_GrayScale { get; set; }
        int VideoProcessing_Hue { get; set; }
        bool VideoProcessing_InvertColors { get; set; }
        int VideoProcessing_Pixellization { get; set; }
        int VideoProcessing_Saturation { get; set; }
        TxVideoRotation VideoProcessing_Rotation { get; set; }
        double VideoProcessing_RotationCustomAngle { get; set; }
        bool VideoQualitySettings { get; set; }
        TxVideoRenderer VideoRenderer { get; set; }
        TxVideoRendererExternal VideoRendererExternal { get; set; }
        int VideoRendererExternalIndex { get; set; }
        int VideoSize { get; set; }
        TxVideoSource VideoSource { get; set; }
        string VideoSource_FileOrURL { get; set; }
        double VideoSource_FileOrURL_StartTime { get; set; }
        double VideoSource_FileOrURL_StopTime { get; set; }
        int VideoSubtype { get; set; }
        bool VideoVisibleWhenStopped { get; set; }
        int VirtualVideoStreamControl { get; set; }
        int VirtualAudioStreamControl { get; set; }
        TxVuMeter VuMeter { get; set; }
        TxWebcamStillCaptureButton WebcamStillCaptureButton { get; set; }
        int ZoomCoeff { get; set; }
        bool UseRightToLeftReading();
        bool UseRightToLeftScrollBar();
        void SetSubComponent(bool isSubComponent);
        void AboutBox();
        int DrawTextBiDiModeFlagsReadingOnly();
        void InitiateAction();
        bool IsRightToLeft();
        bool ThirdPartyFilter_RemoveFromList(TxThirdPartyFilterList location, string gUIDString);
        bool ThirdPartyFilter_ShowDialog(TxThirdPartyFilterList location, string gUIDString);
        bool TVGetMinMaxChannels(ref int minChannel, ref int maxChannel);
        bool TVClearFrequencyOverrides();
        int TVSetChannelFrequencyOverride(int tVChannel, int frequencyInHz);
        bool TVStartAutoScan();
        bool TVStartAutoScanChannels(int minChannel, int maxChannel, int interval_ms);
        bool TVStopAutoScan();
        void UseNearestVideoSize(int preferredWidth, int preferredHeight, bool stretch);
        bool VDECGetHorizontalLocked(out int plLocked);
        bool VDECGetNumberOfLines(out int plNumberOfLines);
        bool VDECGetOutputEnable(out int plOutputEnable);
        bool VDECGetVCRHorizontalLocking(out int plVCRHorizontalLocking);
        bool VDECPutTVFormat(int lAnalogVideoStandard);
        bool VDECPutOutputEnable(int lOutputEnable);
        bool VDECPutVCRHorizontalLocking(int lVCRHorizontalLocking);
        bool VideoFromImages_CreateSetOfBitmaps();
        int VideoQualityValue(TxVideoQuality setting);
        bool VideoQualityAuto(TxVideoQuality setting);
        int VideoQualityDefault(TxVideoQuality setting);
        int VideoQualityMin(TxVideoQuality setting);
        int VideoQualityMax(TxVideoQuality setting);
        int VideoQualityStep(TxVideoQuality setting);
        bool WriteScriptCommand(string scriptType, string scriptArgument);
        bool MonitorBounds(int monitorNumber, out int leftBound, out int topBound, out int rightBound, out int bottomBound);
        bool SendImageToVideoFromBitmaps2(int pBtmapInfo, int pBitmapBits, bool endOfData);
        void SetHeaderAttribute(TxHeaderAttribute headerAttribute, string value);
        void SetImageOverlayAttributes(int leftLocation, int topLocation, int stretchedWidth, int stretchedHeight, bool transparent, bool useTransparentColor, int transparentColorValue, bool alphaBlend, int alphaBlendValue);
        bool SetImageOverlayFromImageFile(string fileName);
        bool SetImageOverlayFromBMPFile(string fileName);
        bool SetImageOverlayFromJPEGFile(string fileName);
        bool SetImageOverlayFromHBitmap(int bitmap);
        bool SetIPCameraSetting(TxIPCameraSetting setting, int param2);
        bool SetLogoFromBMPFile(string fileName);
        bool SetLogoFromJPEGFile(string fileName);
        bool SetLogoFromHBitmap(int bitmap);
        bool ScreenRecordingUsingCoordinates(bool functionEnabled, int scLeft, int scTop, int scWidth, int scHeight);
        bool SendCameraCommand(int pan, int tilt, bool relative);
        bool PutMiscDeviceControl(TxMiscDeviceControl miscDeviceControl, int index, int param3);
        bool SetWindowRecordingByHandle(int window_Handle);
        bool SetWindowTransparency(int wndHandle, bool useColorKey, bool useAlpha, int alphaValue);
        bool SetWindowRecordingByName(string windowName, bool exactMatch);
        void SetVUMeterSetting(uint channelIndex, TxVUMeterSetting vUMeterSetting, uint value);
        bool StartAudioRecording();
        bool StartAudioRendering();
        bool StartPreview();
        bool StartRecording();
        bool StartReencoding();
        bool Stop();
        void StopPreview();
        void StopPlayer();
        void StopRecording();
        bool StopReencoding();
        bool TextOverlay_CreateCustomFont(int fHeight, int fWidth, int fEscapement, int fOrientation, int fWeight, bool fItalic, bool fUnderline, bool fStrikeOut, uint fCharSet, uint fOutputPrecision, uint fClipPrecision, uint fQuality, uint fPitchAndFamily, string fontFacename);
        bool ThirdPartyFilter_AddToList(TxThirdPartyFilterList location, string gUIDString, string optionalDLLFilePath, string filterName, bool enable, bool canSaveFilterState);
        bool ThirdPartyFilter_ClearList();
        bool ThirdPartyFilter_Enable(TxThirdPartyFilterList location, string gUIDString, bool enable);
        bool SendDVCommand(TxDVCommand dVCommand);
        bool SendIPCameraCommand(string iPCameraCommand);
        void SetAuthentication(TxAuthenticationType authenticationType, string userName, string password);
        bool IsVideoSignalDetected(bool detectConnexantBlueScreen, bool detectCustomRGB, int customR, int customG, int customB, bool useAsMaxValues);
        bool IsDVDevice(int index);
        bool LoadCompressorSettingsFromDataString(bool isVideoCompressor, int compressorIndex, string dataString);
        bool LoadCompressorSettingsFromTextFile(bool isVideoCompressor, int compressorIndex, string fileName);
        void SetLocation(int lLeft, int lTop, int lWidth, int lHeight);
        bool MixAudioSamples(int pSampleBuffer, int sampleBufferSize, int sampleDataLength, TxFormatType sampleFormatType, int pFormat, double sampleStartTime, double sampleStopTime);
        int MonitorsCount();
        double MotionDetector_CellMotionRatio(int x, int y);
        int MotionDetector_CellColorIntensity(TxRGBSelector rGBSelector, int x, int y);
        string MotionDetector_Get2DTextGrid();
        string MotionDetector_Get2DTextMotion();
        int MotionDetector_GlobalColorIntensity(TxRGBSelector rGBSelector);
        bool MotionDetector_GetCellLocation(int x, int y, ref int xLocation, ref int yLocation);
        bool MotionDetector_GetCellSensitivity(int x, int y, ref int param3);
        bool MotionDetector_GetCellSize(ref int xSize, ref int ySize);
        bool MotionDetector_SetCellSensitivity(int x, int y, int param3);
        void MotionDetector_SetGridSize(int x, int y);
        void DestroyComponent();
        void DualDisplay_SetLocation(int windowLeft, int windowTop, int windowWidth, int windowHeight);
        bool DrawBitmapOverFrame(int bitmapHandle, bool stretched, int leftLocation, int topLocation, int bmWidth, int bmHeight, bool transparent, bool useTransparentColor, uint transparentColorValue, bool alphaBlend, int alphaBlendValue, bool chromaKey, int chromaKeyRGBColor, int chromaKeyLeewayPercent);
        bool EnumerateWindows();
        bool EnableMultiplexedInput(int inputNumber, bool enable);
        bool EnableThreadMode();
        void FastForwardPlayer();
        int FindIndexInListByName(string list, string searchedString, bool isSubString, bool ignoreCase);
        int GetLastAverageStreamValue(TxStreamType streamType);
        string GetAudioCodec();
        double GetCameraExposure();
        string GetCameraExposureAsString();
        int GetFrameInfo(int frameId, TxFrameInfoId frameInfoId);
        string GetFrameInfoString(TxFrameInfoStringId frameInfoStringId);
        string GetItemNameFromList(string list, int itemIndex);
        int GetMiscDeviceControl(TxMiscDeviceControl miscDeviceControl, int index);
        string GetLogString(TxLogType param1);
        int GetNearestVideoWidth(int preferredVideoWidth, int preferredVideoHeight);
        int GetNearestVideoHeight(int preferredVideoWidth, int preferredVideoHeight);
        int GetPlayerOpenProgressPercent();
        string GetPlaylist();
        bool GetTranslatedCoordinates(int displayIndex, int nativeX, int nativeY, ref int translatedX, ref int translatedY);
        int GetTVChannelInfo(TxTVChannelInfo param1);
        string GetVideoCodec();
        int GetVideoWidthFromIndex(int sizeIndex);
        int GetVideoHeightFromIndex(int sizeIndex);
        void GetNearestVideoSize(int preferredVideoWidth, int preferredVideoHeight, out int nearestVideoWidth, out int nearestVideoHeight);
        bool GetVMR9ImageAdjustmentBounds(bool mainDisplay, TxVMR9ImageAdjustment vMR9ControlSetting, out int minValue, out int maxValue, out int stepSize, out int defaultValue, out int currentValue);
        bool GetVideoSizeFromIndex(int sizeIndex, out int _VideoWidth, out int _VideoHeight);
        bool AVIDuration(string aVIFile, out double duration, out double frameCount);
        bool AVIInfo(string aVIFile, out double duration, out double frameCount, out int _VideoWidth, out int _VideoHeight, out double videoFrameRateFps, out int avgBitRate, out int audioChannels, out int audioSamplesPerSec, out int audioBitsPerSample, out string videoCodec, out string audioCodec);
        bool GetVideoCompressionSettings(out int dataRate, out int keyFrameRate, out int pFramesPerKeyFrame, out int windowSize, out double quality, out bool canQuality, out bool canCrunch, out bool canKeyFrame, out bool canBFrame, out bool canWindow);
        void SetTextOverlay_Font(int value);
        void About();
        int AnalogVideoStandardIndex(string param1);
        string ASFStreaming_GetAuthorizationList();
        string ASFStreaming_GetConnectedClients();
        int ASFStreaming_GetConnectedClientsCount();
        bool ASFStreaming_ResetAuthorizations();
        bool ASFStreaming_SetAuthorization(bool allowed, string iP, string mask);
        bool AssociateMultiplexedSlave(int inputNumber, int slaveUniqueID);
        int AudioCompressorIndex(string param1);
        int AudioDeviceIndex(string param1);
        int AudioRendererIndex(string param1);
        int AudioInputIndex(string param1);
        string AVIInfo2(string aVIFile, TxAVIInfoType aVIInfoType);
        string AVIHeaderInfo(string aVIFile, TxHeaderAttribute headerAttribute);
        int CameraControlValue(TxCameraControl setting);
        bool CameraControlAuto(TxCameraControl setting);
        int CameraControlDefault(TxCameraControl setting);
        int CameraControlMin(TxCameraControl setting);
        int CameraControlMax(TxCameraControl setting);
        int CameraControlStep(TxCameraControl setting);
        bool Cancel();
        bool CanProcessMessages();
        bool CaptureFrameTo(TxFrameCaptureDest dest, string fileName);
        bool CaptureFrameSyncTo(TxFrameCaptureDest dest, string fileName);
        string AnalogVideoStandards { get; }
        int AnalogVideoStandardsCount { get; }
        string ASFProfiles { get; }
        int ASFProfilesCount { get; }
        int AudioBalance { get; set; }
        string AudioCompressorName { get; }
        string AudioCompressors { get; }
        int AudioCompressorsCount { get; }
        int AudioInputBalance { get; set; }
        int AudioInputLevel { get; set; }
        bool AudioInputMono { get; set; }
        string AudioInputs { get; }
        int AudioInputsCount { get; }
        string AudioDeviceName { get; }
        string AudioDevices { get; }
        int AudioDevicesCount { get; }
        string AudioFormats { get; }
        string AudioRendererName { get; }
        string AudioRenderers { get; }
        int AudioRenderersCount { get; }
        int AudioVolume { get; set; }
        int BufferCount { get; set; }
        bool Busy { get; }
        double RecordingDuration { get; }
        string RecordingFourCC { get; }
        int Cropping_YMax { get; }
        int Cropping_XMax { get; }
        double CurrentFrameRate { get; }
        TxCurrentState CurrentState { get; }
        double DeliveredFrames { get; }
        string DirectShowFilters { get; }
        int DirectShowFiltersCount { get; }
        int Display_VideoHeight { get; }
        int Display_VideoWidth { get; }
        int Display_VideoWindowHandle { get; }
        int DualDisplay_VideoWindowHandle { get; }
        int DroppedFrames { get; }
        int DualDisplay_VideoHeight { get; }
        int DualDisplay_VideoWidth { get; }
        TxFrameGrabberRGBFormat FrameGrabberCurrentRGBFormat { get; }
        bool HoldRecording { get; set; }
        int Mixer_AddToMixer(int sourceUniqueID, int sourceVideoInput, int mosaicLine, int mosaicColumn, int alternatedGroup, int alternatedTimeIntervalInMs, bool replacePreviouslyAdded, bool canEraseBackground);
        int Mixer_AddAudioToMixer(int sourceUniqueID);
        bool Mixer_AudioActivation(int id, bool activate);
        bool Mixer_RemoveAudioFromMixer(int id);
        int Mixer_SetupPIPFromSource(int sourceUniqueID, int source_Left, int source_Top, int source_Width, int source_Height, bool activatePIP, int pIP_Left, int pIP_Top, int pIP_Width, int pIP_Height, bool moveToTop);
        bool Mixer_Activation(int id, bool activate);
        bool Mixer_RemoveFromMixer(int id);
        int MPEGProgramSetting(TxMPEGProgramSetting mPEGProgramSetting, int param2);
        string SaveCompressorSettingsToDataString(bool isVideoCompressor, int compressorIndex);
        bool SaveCompressorSettingsToTextFile(bool isVideoCompressor, int compressorIndex, string fileName);
        void SetAVIMuxConfig(TxAVIMuxConfig aVIMuxSetting, int value);
        bool SetCameraControl(TxCameraControl setting, bool setAuto, bool setDefault, int setValue);
        void SetCameraExposure(double value);
        void SetFrameCaptureBounds(int leftPosition, int topPosition, int rightPosition, int bottomPosition);
        void SetMultiplexerFilterByName(string value);
        void SetTextOverlayCustomVar(int textOverlaySelector, int varIndex, string varText);
        bool SetVideoCompressionDefaults();
        bool SetVideoCompressionSettings(int dataRate, int keyFrameRate, int pFramesPerKeyFrame, int windowSize, double quality);
        bool SetVideoControlMode(bool flipHorizontal, bool flipVertical, bool externalTriggerEnable, bool trigger);
        bool SetVideoQuality(TxVideoQuality setting, bool setAuto, bool setDefault, int setValue);
        bool SetVMR9ImageAdjustmentValue(bool mainDisplay, TxVMR9ImageAdjustment vMR9ControlSetting, int param3, bool fixRange);
        bool ShowDialog(TxDialog dialog);
        bool PausePreview();
        int PointGreyConfig(TxPointGreyConfig configType, ref uint pGRActionValue, uint ulRegister, uint ulMode, uint ulLeft, uint ulTop, uint ulWidth, uint ulHeight, uint ulPercentage, uint ulFormat);
        bool ResetPreview();
        bool ResumePreview();
        bool RecordToNewFileNow(string newRecordingFileName, bool resetStreamTime);
        void RetrieveInitialXYAfterRotation(int x, int y, ref int originalX, ref int originalY);
        bool SendImageToVideoFromBitmaps(string imageFilePath, int bitmapHandle, bool canFreeBitmapHandle, bool endOfData);
        void MotionDetector_GloballyIncOrDecSensitivity(int value);
        void MotionDetector_ResetGlobalSensitivity(int value);
        void MotionDetector_Reset();
        void MotionDetector_ShowGridDialog();
        void MotionDetector_TriggerNow();
        bool MotionDetector_UseThisReferenceSample(int bitmap_, string bMPFile, string jPEGFile);
        int MultiplexerIndex(string param1);
        void NotifyPlayerTrackbarAction(TxTrackbarAction trackbarAction);
        bool OpenPlayer();
        bool OpenDVD();
        bool OpenPlayerAtFramePositions(double startFrame, double stopFrame, bool keepBounds, bool closeAndReopenIfAlreadyOpened);
        bool OpenPlayerAtTimePositions(double startTime, double stopTime, bool keepBounds, bool closeAndReopenIfAlreadyOpened);
        bool PauseRecording();
        void PausePlayer();
        bool PlayerFrameStep(int frameCount);
        bool Playlist(TxPlaylist playlistAction, string videoClip);
        uint RecordingKBytesWrittenToDisk();
        bool ReencodeVideoClip(string sourceVideoClip, string newVideoClip, bool includeVideoStream, bool includeAudioStream, bool useFrameGrabber, bool useCurrentVideoCompressor, bool useCurrentAudioCompressor);
        void RefreshDevicesAndCompressorsLists();
        void RefreshPlayerOverlays();
        bool ResetVideoDeviceSettings();
        bool ResumeRecording();
        void RewindPlayer();
        void RunPlayer();
        void RunPlayerBackwards();
        bool StartSynchronized();
        int VideoCompressorIndex(string param1);
        int VideoDeviceIndex(string param1);
        int VideoFormatIndex(string param1);
        int VideoInputIndex(string param1);
        int VideoSizeIndex(string param1);
        int VideoSubtypeIndex(string param1);
        int GetRGBPixelAt(int x, int y);
        double GetPixelsDistance(int x1, int y1, int x2, int y2);
        uint GetVUMeterSetting(uint channelIndex, TxVUMeterSetting vUMeterSetting);
        TxGraphState GraphState();
        bool IsAudioDeviceConnected(int deviceIndex);
        bool IsAudioDeviceASoundCard(int deviceIndex);
        bool IsAudioRendererConnected(int rendererIndex);
        bool IsCameraControlSettingAvailable(TxCameraControl setting);
        bool IsDialogAvailable(TxDialog dialog);
        bool IsDirectX8OrHigherInstalled();
        bool IsPlaylistActive();
        bool IsVideoQualitySettingAvailable(TxVideoQuality setting);
        bool IsVideoControlModeAvailable(TxVideoControl mode);
        bool IsVMR9ImageAdjustmentAvailable(bool mainDisplay);
        bool IsVideoDeviceConnected(int deviceIndex);
    }
}
