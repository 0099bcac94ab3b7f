/*
 * Exposes the hosted capture control's methods as ordinary virtual members of a Windows Forms
 * control, and each member is a thin pass-through with no logic of its own. Every member reads the
 * ocx field. If that field is null, it throws InvalidActiveXStateException tagged with its own
 * name and ActiveXInvokeKind.MethodInvoke. Otherwise it forwards its arguments unchanged and
 * returns the control's answer unchanged. Nothing is cached, so each getter is a fresh call into
 * the control, and a Set followed by its matching Get round-trips through the control. Calls are
 * valid only after the control has been created.
 */
namespace AxVidgrab_NET {
    
    public partial class AxVideoGrabberNET : System.Windows.Forms.AxHost {

        /// <summary>
        /// Forwards straight to the control with no arguments. Any effect on header attributes
        /// happens inside the control, because this wrapper keeps no list of its own to clear.
        /// </summary>
        public virtual void ClearHeaderAttributes() {
            // The null test on ocx comes first in every member. A call made before the control
            // exists therefore fails with an exception that names the method, instead of a
            // NullReferenceException from the dereference below it.
            if ((this.ocx == null)) {
                // The string passed here is the method name exactly as callers see it.
                // MethodInvoke marks the failure as a method call rather than a property get or
                // set, and the exception reports both details.
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClearHeaderAttributes", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClearHeaderAttributes();
        }
        
        /// <summary>
        /// Takes no arguments and returns nothing, so the wrapper cannot tell the caller whether a
        /// player was open. Any state reset happens inside the control.
        /// </summary>
        public virtual void ClosePlayer() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ClosePlayer", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ClosePlayer();
        }
        
        /// <summary>
        /// A bare forward with no arguments. The wrapper keeps no flag showing whether processing
        /// has stopped, so a call made at any time reaches the control unchanged.
        /// </summary>
        public virtual void ContinueProcessing() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ContinueProcessing", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ContinueProcessing();
        }
        
        /// <summary>
        /// All nine values go to the control in exactly this order, with no check that the source
        /// rectangle fits the frame or that the destination size and bit count are sensible. For
        /// example, asking for a 640 by 480 region from the top-left corner scaled to 320 by 240
        /// means passing srcLeftLocation 0, srcTopLocation 0, srcWidth 640, srcHeight 480,
        /// destWidth 320, destHeight 240.
        /// </summary>
        public virtual int GetLastFrameAsHBITMAP(int bufferIndex, bool withOverlays, int srcLeftLocation, int srcTopLocation, int srcWidth, int srcHeight, int destWidth, int destHeight, int bitmapColorBitCount) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLastFrameAsHBITMAP", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            // The handle arrives as a plain int. A caller that wants a managed image has to wrap
            // it itself, and nothing in this wrapper releases it.
            return this.ocx.GetLastFrameAsHBITMAP(bufferIndex, withOverlays, srcLeftLocation, srcTopLocation, srcWidth, srcHeight, destWidth, destHeight, bitmapColorBitCount);
        }
        
        /// <summary>
        /// Returns the control's bool exactly as received. The wrapper adds no file-system check of
        /// its own, so a false result reflects the control's decision alone.
        /// </summary>
        public virtual bool CreatePreallocCapFile() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CreatePreallocCapFile", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CreatePreallocCapFile();
        }
        
        /// <summary>
        /// The directory string, the info type and titleNumber all go through without validation,
        /// so a null or empty path reaches the control as given. The meaning of the number that
        /// comes back depends on the dVDInfoType chosen.
        /// </summary>
        public virtual double DVDInfo(string dVDRootDirectory, Vidgrab_NET.TxDVDInfoType dVDInfoType, int titleNumber) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DVDInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.DVDInfo(dVDRootDirectory, dVDInfoType, titleNumber);
        }
        
        /// <summary>
        /// The four values are left, top, width and height, not left, top, right and bottom. To
        /// place the display at 10,20 with a 320 by 240 size, pass 10, 20, 320, 240 rather than 10,
        /// 20, 330, 260.
        /// </summary>
        public virtual void Display_SetLocation(int windowLeft, int windowTop, int windowWidth, int windowHeight) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Display_SetLocation", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.Display_SetLocation(windowLeft, windowTop, windowWidth, windowHeight);
        }
        
        /// <summary>
        /// Read this together with GetVideoSources. The count and the list are two separate calls
        /// into the control, and nothing here checks that they agree.
        /// </summary>
        public virtual int GetVideoSourcesCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSourcesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSourcesCount();
        }
        
        /// <summary>
        /// The subtype list comes back as a single string formatted by the control. The wrapper
        /// does no splitting, so parsing entries is the caller's job, and GetVideoSubtypesCount
        /// gives the entry count from its own call.
        /// </summary>
        public virtual string GetVideoSubtypes() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSubtypes", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSubtypes();
        }
        
        public virtual int GetVideoSubtypesCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSubtypesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSubtypesCount();
        }
        
        /// <summary>
        /// Balance is passed as a raw int with no clamping here. Negative or very large values
        /// reach the control exactly as given.
        /// </summary>
        public virtual void SetAudioBalance(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAudioBalance(value);
        }
        
        public virtual void SetAudioInputBalance(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioInputBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAudioInputBalance(value);
        }
        
        /// <summary>
        /// This input-side level is separate from SetAudioVolume and SetSpeakerVolume. Each of the
        /// three goes to its own control method, and the wrapper does not keep them in step.
        /// </summary>
        public virtual void SetAudioInputLevel(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioInputLevel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAudioInputLevel(value);
        }
        
        /// <summary>
        /// The bool goes to the control as-is. Mono or not is the only choice this wrapper can
        /// send.
        /// </summary>
        public virtual void SetAudioInputMono(bool value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioInputMono", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAudioInputMono(value);
        }
        
        public virtual void SetAudioVolume(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetAudioVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetAudioVolume(value);
        }
        
        /// <summary>
        /// The count is not checked here for zero or negative values. The bufferIndex later passed
        /// to GetLastFrameAsHBITMAP is not checked against this count either.
        /// </summary>
        public virtual void SetBufferCount(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetBufferCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBufferCount(value);
        }
        
        /// <summary>
        /// Each change of the hold state is its own call. The wrapper holds no copy of the current
        /// state that could be read back without asking the control.
        /// </summary>
        public virtual void SetHoldRecording(bool value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetHoldRecording", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetHoldRecording(value);
        }
        
        /// <summary>
        /// The selector is an int with no bounds check here. SetTextOverlaySelector and
        /// GetTextOverlaySelector work the same way for text overlays.
        /// </summary>
        public virtual void SetImageOverlaySelector(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetImageOverlaySelector", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetImageOverlaySelector(value);
        }
        
        /// <summary>
        /// C# lets any int be cast to an enum, and no Enum.IsDefined check is made here, so a value
        /// outside TxMpegStreamType's named members would still be forwarded. GetMpegStreamType
        /// reads the setting back from the control.
        /// </summary>
        public virtual void SetMpegStreamType(Vidgrab_NET.TxMpegStreamType value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetMpegStreamType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetMpegStreamType(value);
        }
        
        /// <summary>
        /// Pairs with GetPlaylistIndex. Setting an index and then reading it back goes through the
        /// control both times, so the read shows whatever the control kept.
        /// </summary>
        public virtual void SetPlaylistIndex(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPlaylistIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetPlaylistIndex(value);
        }
        
        /// <summary>
        /// Duration, frame position and time position all travel as double. A frame number such as
        /// 250 is therefore sent as 250.0, with no rounding or truncation applied here.
        /// </summary>
        public virtual void SetPlayerDuration(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPlayerDuration", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetPlayerDuration(value);
        }
        
        public virtual void SetPlayerFramePosition(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPlayerFramePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetPlayerFramePosition(value);
        }
        
        /// <summary>
        /// Time and frame positions are set by separate calls, and this wrapper does no conversion
        /// between them. Any mapping from frames to seconds belongs to the control.
        /// </summary>
        public virtual void SetPlayerTimePosition(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetPlayerTimePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetPlayerTimePosition(value);
        }
        
        /// <summary>
        /// The frame count is an int passed unchecked. Zero or a negative value reaches the control
        /// as given.
        /// </summary>
        public virtual void SetRecordingBacktimedFramesCount(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetRecordingBacktimedFramesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetRecordingBacktimedFramesCount(value);
        }
        
        /// <summary>
        /// The flag is forwarded as-is. Whether it must be set before recording starts is decided
        /// by the control, because nothing here enforces an order.
        /// </summary>
        public virtual void SetRecordingCanPause(bool value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetRecordingCanPause", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetRecordingCanPause(value);
        }
        
        /// <summary>
        /// The four re-encoding bounds are set one call at a time, and nothing here checks that a
        /// start comes before its stop. A caller that sets start frame 500 and stop frame 100 sends
        /// both values unchanged.
        /// </summary>
        public virtual void SetReencodingStartFrame(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReencodingStartFrame", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReencodingStartFrame(value);
        }
        
        public virtual void SetReencodingStartTime(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReencodingStartTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReencodingStartTime(value);
        }
        
        /// <summary>
        /// GetReencodingStopFrame reads this value back from the control as a double. That
        /// makes a set-then-get pair a way to see what the control accepted.
        /// </summary>
        public virtual void SetReencodingStopFrame(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReencodingStopFrame", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReencodingStopFrame(value);
        }
        
        /// <summary>
        /// Pairs with GetReencodingStopTime. As with the frame bound, no comparison against the
        /// start time is made in this wrapper.
        /// </summary>
        public virtual void SetReencodingStopTime(double value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetReencodingStopTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetReencodingStopTime(value);
        }
        
        /// <summary>
        /// Pairs with GetSendToDV_DeviceIndex. No check against any device count is done here, so
        /// an index of -1 or one past the end still reaches the control.
        /// </summary>
        public virtual void SetSendToDV_DeviceIndex(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSendToDV_DeviceIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetSendToDV_DeviceIndex(value);
        }
        
        /// <summary>
        /// Speaker balance and volume are set separately from the audio balance and volume setters
        /// above. Each goes to its own control method, and GetSpeakerBalance and GetSpeakerVolume
        /// read these two back.
        /// </summary>
        public virtual void SetSpeakerBalance(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSpeakerBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetSpeakerBalance(value);
        }
        
        public virtual void SetSpeakerVolume(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetSpeakerVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetSpeakerVolume(value);
        }
        
        public virtual void SetTextOverlaySelector(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTextOverlaySelector", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTextOverlaySelector(value);
        }
        
        /// <summary>
        /// Channel, country code, tuner input type and tuner mode are four independent setters. The
        /// wrapper applies no order among them, so any order the tuner needs must come from the
        /// caller.
        /// </summary>
        public virtual void SetTVChannel(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTVChannel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTVChannel(value);
        }
        
        public virtual void SetTVCountryCode(int value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTVCountryCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTVCountryCode(value);
        }
        
        public virtual void SetTVTunerInputType(Vidgrab_NET.TxTunerInputType value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTVTunerInputType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTVTunerInputType(value);
        }
        
        public virtual void SetTunerMode(Vidgrab_NET.TxTunerMode value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetTunerMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetTunerMode(value);
        }
        
        /// <summary>
        /// Pairs with GetVCRHorizontalLocking. The bool goes through unchanged in both directions.
        /// </summary>
        public virtual void SetVCRHorizontalLocking(bool value) {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SetVCRHorizontalLocking", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetVCRHorizontalLocking(value);
        }
        
        /// <summary>
        /// The font comes back as an int, not as a managed Font object. Turning it into something
        /// usable is left to the caller.
        /// </summary>
        public virtual int GetTextOverlay_Font() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextOverlay_Font", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTextOverlay_Font();
        }
        
        /// <summary>
        /// Like DVDInfo, the control's result is returned as a double. This lets a
        /// stop frame be compared directly with the value given to SetReencodingStopFrame.
        /// </summary>
        public virtual double GetReencodingStopFrame() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReencodingStopFrame", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReencodingStopFrame();
        }
        
        public virtual double GetReencodingStopTime() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetReencodingStopTime", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReencodingStopTime();
        }
        
        public virtual int GetSendToDV_DeviceIndex() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSendToDV_DeviceIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSendToDV_DeviceIndex();
        }
        
        public virtual int GetSpeakerBalance() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSpeakerBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSpeakerBalance();
        }
        
        public virtual int GetSpeakerVolume() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSpeakerVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSpeakerVolume();
        }
        
        /// <summary>
        /// The string is returned unchanged, with no trimming and no null-to-empty conversion.
        /// Callers should handle whatever the control gives back, including an empty result.
        /// </summary>
        public virtual string GetStreamingURL() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetStreamingURL", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetStreamingURL();
        }
        
        /// <summary>
        /// A plain forward. The path string is the control's, and no trailing separator is added or
        /// removed here.
        /// </summary>
        public virtual string GetSystemTempPath() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetSystemTempPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetSystemTempPath();
        }
        
        /// <summary>
        /// Reads back the value given to SetTextOverlaySelector through the control, not from any
        /// copy held in this class.
        /// </summary>
        public virtual int GetTextOverlaySelector() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTextOverlaySelector", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTextOverlaySelector();
        }
        
        public virtual int GetTVChannel() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTVChannel", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTVChannel();
        }
        
        public virtual int GetTVCountryCode() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTVCountryCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTVCountryCode();
        }
        
        /// <summary>
        /// The enum value is returned exactly as the control reports it. No mapping or default is
        /// applied if the control returns an unnamed value.
        /// </summary>
        public virtual Vidgrab_NET.TxTunerInputType GetTVTunerInputType() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTVTunerInputType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTVTunerInputType();
        }
        
        public virtual Vidgrab_NET.TxTunerMode GetTunerMode() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetTunerMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTunerMode();
        }
        
        /// <summary>
        /// Returns the control's int unchanged. The wrapper gives it no meaning and stores nothing.
        /// </summary>
        public virtual int GetUniqueID() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetUniqueID", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetUniqueID();
        }
        
        public virtual bool GetVCRHorizontalLocking() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVCRHorizontalLocking", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVCRHorizontalLocking();
        }
        
        /// <summary>
        /// Compressor name, list and count are three separate queries. The list is one string whose
        /// format the control decides, and GetVideoCompressorsCount reports the entry count from
        /// its own call.
        /// </summary>
        public virtual string GetVideoCompressorName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoCompressorName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCompressorName();
        }
        
        public virtual string GetVideoCompressors() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoCompressors", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCompressors();
        }
        
        public virtual int GetVideoCompressorsCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoCompressorsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCompressorsCount();
        }
        
        /// <summary>
        /// GetVideoDevices and GetVideoDevicesId are separate calls. Matching a device name to its
        /// id by position assumes both lists come back in the same order, and this wrapper does not
        /// enforce that.
        /// </summary>
        public virtual string GetVideoDevices() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoDevices", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDevices();
        }
        
        public virtual string GetVideoDevicesId() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoDevicesId", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDevicesId();
        }
        
        public virtual int GetVideoDevicesCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoDevicesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDevicesCount();
        }
        
        /// <summary>
        /// Format list and GetVideoFormatsCount follow the same pattern as the device and
        /// compressor lists: one string from the control, with the count from a separate call.
        /// </summary>
        public virtual string GetVideoFormats() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoFormats", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoFormats();
        }
        
        public virtual int GetVideoFormatsCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoFormatsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoFormatsCount();
        }
        
        /// <summary>
        /// Inputs are listed the same way. GetVideoInputsCount is its own query, so a caller
        /// splitting the string can compare the entry count with that result.
        /// </summary>
        public virtual string GetVideoInputs() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoInputs", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoInputs();
        }
        
        public virtual int GetVideoInputsCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoInputsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoInputsCount();
        }
        
        /// <summary>
        /// Returns the name as the control reports it. The wrapper does not look it up in the list
        /// from GetVideoDevices.
        /// </summary>
        public virtual string GetVideoDeviceName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoDeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoDeviceName();
        }
        
        /// <summary>
        /// Size list and count come from two calls. The string is returned exactly as formatted by
        /// the control.
        /// </summary>
        public virtual string GetVideoSizes() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSizes", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSizes();
        }
        
        public virtual int GetVideoSizesCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSizesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSizesCount();
        }
        
        /// <summary>
        /// The plain height and width and their _PreferredAspectRatio variants are four separate
        /// getters. The wrapper returns each value as reported and does no arithmetic between them,
        /// so any scaling for display is the caller's job.
        /// </summary>
        public virtual int GetVideoHeight() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoHeight();
        }
        
        public virtual int GetVideoHeight_PreferredAspectRatio() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoHeight_PreferredAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoHeight_PreferredAspectRatio();
        }
        
        public virtual int GetVideoWidth() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoWidth();
        }
        
        public virtual int GetVideoWidth_PreferredAspectRatio() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoWidth_PreferredAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoWidth_PreferredAspectRatio();
        }
        
        public virtual string GetVideoSources() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetVideoSources", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoSources();
        }
        
        /// <summary>
        /// Each availability and driver flag is a fresh query with no caching. Repeated calls, such
        /// as in a polling loop, each cross into the control.
        /// </summary>
        public virtual bool GetIsVideoCrossbarAvailable() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIsVideoCrossbarAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsVideoCrossbarAvailable();
        }
        
        public virtual bool GetIsVideoQualityAvailable() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIsVideoQualityAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsVideoQualityAvailable();
        }
        
        public virtual bool GetIsVideoPortAvailable() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIsVideoPortAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsVideoPortAvailable();
        }
        
        public virtual bool GetIsVideoInterlaced() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIsVideoInterlaced", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsVideoInterlaced();
        }
        
        public virtual bool GetIsWDMVideoDriver() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetIsWDMVideoDriver", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsWDMVideoDriver();
        }
        
        /// <summary>
        /// Burst capture, single-frame capture, recording and the last played clip each have their
        /// own getter. None of them falls back to another when its own value is empty.
        /// </summary>
        public virtual string GetLast_BurstFrameCapture_FileName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLast_BurstFrameCapture_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLast_BurstFrameCapture_FileName();
        }
        
        public virtual string GetLast_CaptureFrameTo_FileName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLast_CaptureFrameTo_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLast_CaptureFrameTo_FileName();
        }
        
        public virtual string GetLast_Recording_FileName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLast_Recording_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLast_Recording_FileName();
        }
        
        public virtual string GetLast_Clip_Played() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetLast_Clip_Played", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetLast_Clip_Played();
        }
        
        /// <summary>
        /// The ratio is a double like the other fractional getters. The wrapper applies no
        /// scaling, so the range is whatever the control uses.
        /// </summary>
        public virtual double GetMotionDetector_GlobalMotionRatio() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionDetector_GlobalMotionRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMotionDetector_GlobalMotionRatio();
        }
        
        /// <summary>
        /// The X and Y grid counts are separate calls. The number of cells is their product, so 8
        /// columns by 6 rows gives 48. GetMotionDetector_IsGridValid returns the control's own
        /// validity flag from a further call.
        /// </summary>
        public virtual int GetMotionDetector_GridXCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionDetector_GridXCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMotionDetector_GridXCount();
        }
        
        public virtual int GetMotionDetector_GridYCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionDetector_GridYCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMotionDetector_GridYCount();
        }
        
        public virtual bool GetMotionDetector_IsGridValid() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMotionDetector_IsGridValid", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMotionDetector_IsGridValid();
        }
        
        public virtual Vidgrab_NET.TxMpegStreamType GetMpegStreamType() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMpegStreamType", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMpegStreamType();
        }
        
        /// <summary>
        /// Multiplexer name, list and count follow the same three-call pattern as the compressor
        /// getters. Nothing here ties the chosen name to an entry in the list.
        /// </summary>
        public virtual string GetMultiplexerName() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMultiplexerName", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMultiplexerName();
        }
        
        public virtual string GetMultiplexers() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMultiplexers", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMultiplexers();
        }
        
        public virtual int GetMultiplexersCount() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetMultiplexersCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetMultiplexersCount();
        }
        
        /// <summary>
        /// Returns the index the control currently holds. That may differ from the last value
        /// passed to SetPlaylistIndex if the control moved on or refused it.
        /// </summary>
        public virtual int GetPlaylistIndex() {
            if ((this.ocx == null)) {
                throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("GetPlaylistIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlaylistIndex();
        }
    }
}
