/*
 * Wraps the video grabber ActiveX component in an AxHost so a form can call it and receive its
 * events. AttachInterfaces casts the untyped control object to IVideoGrabberNET and stores it in
 * ocx. Every method in the methods region checks ocx, throws InvalidActiveXStateException while it
 * is null, and otherwise makes exactly one call on the component and returns the result.
 * CreateSink connects an AxVideoGrabberNETEventMulticaster to the component's
 * IVideoGrabberNETEvents connection point, and DetachSink undoes that connection. The internal
 * RaiseOn methods pass an incoming event on to a subscribed handler, if one is present. Both sink
 * methods and every method call depend on ocx, so nothing works until AttachInterfaces has
 * succeeded.
 */
namespace AxVidgrab_NET {
    using System;
    using System.Windows.Forms;
    using Vidgrab_NET;


    public partial class AxVideoGrabberNET : AxHost {
        #region methods

        /// <summary>
        /// Returns a double straight from the component with no cached copy. Two calls in a row can
        /// therefore differ while playback is running.
        /// </summary>
        public virtual double GetPlayerDuration() {
            // ocx is null until AttachInterfaces has stored the typed interface. It also stays
            // null if the cast there failed, so a call made too early, or after a failed attach,
            // stops here.
            if ((this.ocx == null)) {
                // Passing the method name and MethodInvoke lets the exception say which member was
                // used before the component was ready.
                throw new AxHost.InvalidActiveXStateException("GetPlayerDuration", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerDuration();
        }
        
        /// <summary>
        /// The count is exposed as a double, not an int. A caller that needs an index must convert
        /// it, for example (int)GetPlayerFrameCount(), which turns 250.0 into 250.
        /// </summary>
        public virtual double GetPlayerFrameCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetPlayerFrameCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerFrameCount();
        }
        
        /// <summary>
        /// Being virtual, a derived control can override this or any other getter here. A caller
        /// holding this type then reaches the override instead of the component.
        /// </summary>
        public virtual double GetPlayerFramePosition() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetPlayerFramePosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerFramePosition();
        }
        
        /// <summary>
        /// Reading this together with GetPlayerFramePosition takes two separate calls into the
        /// component. During playback the two values can therefore belong to slightly different
        /// moments.
        /// </summary>
        public virtual double GetPlayerTimePosition() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetPlayerTimePosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerTimePosition();
        }
        
        /// <summary>
        /// Nothing on this side checks the value. A caller that divides by it, for example frame
        /// count over rate, has to handle zero itself.
        /// </summary>
        public virtual double GetPlayerFrameRate() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetPlayerFrameRate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerFrameRate();
        }
        
        /// <summary>
        /// The state value is returned exactly as the interface call gives it. No mapping,
        /// validation or defaulting happens in this wrapper.
        /// </summary>
        public virtual TxPlayerState GetPlayerState() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetPlayerState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetPlayerState();
        }
        
        /// <summary>
        /// Integer results like this one are returned without any conversion.
        /// </summary>
        public virtual int GetRecordingBacktimedFramesCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingBacktimedFramesCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingBacktimedFramesCount();
        }
        
        /// <summary>
        /// Boolean results pass straight through from the interface call. A capability check and
        /// the action it guards are two separate calls.
        /// </summary>
        public virtual bool GetRecordingCanPause() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingCanPause", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingCanPause();
        }
        
        /// <summary>
        /// Returns a double like the player getters, so its result reads the
        /// same way as GetPlayerDuration.
        /// </summary>
        public virtual double GetRecordingDuration() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingDuration", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingDuration();
        }
        
        /// <summary>
        /// The string reference from the interface is handed back as is. A null from the component
        /// reaches the caller as null, not as an empty string.
        /// </summary>
        public virtual string GetRecordingFourCC() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingFourCC", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingFourCC();
        }
        
        /// <summary>
        /// Width and height are fetched by two separate calls. A caller that needs both pays two
        /// interop round trips and gets no guarantee they were read together.
        /// </summary>
        public virtual int GetRecordingHeight() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingHeight();
        }
        
        /// <summary>
        /// Pairs with GetRecordingHeight above. Reading both values needs two separate calls into
        /// the component.
        /// </summary>
        public virtual int GetRecordingWidth() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetRecordingWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetRecordingWidth();
        }
        
        /// <summary>
        /// A frame value exposed as a double, like GetPlayerFramePosition. Convert it explicitly
        /// where an integer frame number is needed.
        /// </summary>
        public virtual double GetReencodingStartFrame() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReencodingStartFrame", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReencodingStartFrame();
        }
        
        /// <summary>
        /// A separate call from GetReencodingStartFrame, so the frame and the time are read at
        /// different moments.
        /// </summary>
        public virtual double GetReencodingStartTime() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetReencodingStartTime", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetReencodingStartTime();
        }
        
        /// <summary>
        /// An int counter read live on every call. Sampling it twice and subtracting gives the
        /// change over that interval, for example 12 then 15 gives 3.
        /// </summary>
        public virtual int GetDroppedFrameCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDroppedFrameCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDroppedFrameCount();
        }
        
        /// <summary>
        /// The value comes back as an int, not an IntPtr. Code that passes it to Windows Forms or
        /// Win32 APIs must convert it, for example with new IntPtr(value).
        /// </summary>
        public virtual int GetDisplay_VideoWindowHandle() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDisplay_VideoWindowHandle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDisplay_VideoWindowHandle();
        }
        
        /// <summary>
        /// Same int return shape as GetDisplay_VideoWindowHandle, with no conversion to IntPtr on
        /// this side.
        /// </summary>
        public virtual int GetDualDisplay_VideoWindowHandle() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDualDisplay_VideoWindowHandle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDualDisplay_VideoWindowHandle();
        }
        
        /// <summary>
        /// The whole list comes back as one string. This wrapper does not split or parse it.
        /// </summary>
        public virtual string GetAudioCompressors() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioCompressors", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioCompressors();
        }
        
        /// <summary>
        /// The count is a separate call from GetAudioCompressors. If the component's list changes
        /// between the two calls, they can disagree.
        /// </summary>
        public virtual int GetAudioCompressorsCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioCompressorsCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioCompressorsCount();
        }
        
        /// <summary>
        /// Returns a single string and pairs with GetAudioDevicesCount below, fetched by its own
        /// call.
        /// </summary>
        public virtual string GetAudioDevices() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioDevices", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioDevices();
        }
        
        public virtual int GetAudioDevicesCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioDevicesCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioDevicesCount();
        }
        
        /// <summary>
        /// Single string result, passed through unchanged, like the other list getters in this
        /// region.
        /// </summary>
        public virtual string GetAudioRenderers() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioRenderers", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioRenderers();
        }
        
        public virtual int GetAudioRenderersCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioRenderersCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioRenderersCount();
        }
        
        /// <summary>
        /// Shares its shape with GetDisplay_VideoHeight but makes a different interface call. The
        /// two displays are read independently.
        /// </summary>
        public virtual int GetDualDisplay_VideoHeight() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDualDisplay_VideoHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDualDisplay_VideoHeight();
        }
        
        public virtual int GetDualDisplay_VideoWidth() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDualDisplay_VideoWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDualDisplay_VideoWidth();
        }
        
        /// <summary>
        /// Returns the component's TxFrameGrabberRGBFormat value unchanged. There is no setter in
        /// this region.
        /// </summary>
        public virtual TxFrameGrabberRGBFormat GetFrameGrabberCurrentRGBFormat() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetFrameGrabberCurrentRGBFormat", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetFrameGrabberCurrentRGBFormat();
        }
        
        public virtual bool GetHoldRecording() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetHoldRecording", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetHoldRecording();
        }
        
        /// <summary>
        /// An int selector read live. This class keeps no local copy to compare against.
        /// </summary>
        public virtual int GetImageOverlaySelector() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetImageOverlaySelector", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetImageOverlaySelector();
        }
        
        /// <summary>
        /// A ratio returned as a double. For a 640 by 480 picture, a
        /// caller comparing it with width over height would expect 1.333.
        /// </summary>
        public virtual double GetImageRatio() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetImageRatio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetImageRatio();
        }
        
        /// <summary>
        /// Read on demand, so a handler can call it during an event to learn the component's
        /// current state.
        /// </summary>
        public virtual bool GetInFrameProgressEvent() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetInFrameProgressEvent", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetInFrameProgressEvent();
        }
        
        public virtual bool GetIsAnalogVideoDecoderAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsAnalogVideoDecoderAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsAnalogVideoDecoderAvailable();
        }
        
        public virtual bool GetIsAudioCrossbarAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsAudioCrossbarAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsAudioCrossbarAvailable();
        }
        
        /// <summary>
        /// Returns TxTriState rather than bool. Callers must compare it against that type's members
        /// instead of using it directly as an if condition.
        /// </summary>
        public virtual TxTriState GetIsAudioInputBalanceAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsAudioInputBalanceAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsAudioInputBalanceAvailable();
        }
        
        public virtual bool GetIsCameraControlAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsCameraControlAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsCameraControlAvailable();
        }
        
        /// <summary>
        /// One of a run of plain bool getters. Each crosses into the component once and keeps
        /// nothing locally.
        /// </summary>
        public virtual bool GetIsDigitalVideoIn() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsDigitalVideoIn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsDigitalVideoIn();
        }
        
        public virtual bool GetIsDVCommandAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsDVCommandAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsDVCommandAvailable();
        }
        
        public virtual bool GetIsHorizontalSyncLocked() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsHorizontalSyncLocked", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsHorizontalSyncLocked();
        }
        
        public virtual bool GetIsMpegStream() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsMpegStream", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsMpegStream();
        }
        
        /// <summary>
        /// Another TxTriState result, like GetIsAudioInputBalanceAvailable. Handle it the same way,
        /// not as a bool.
        /// </summary>
        public virtual TxTriState GetIsPlayerAudioStreamAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsPlayerAudioStreamAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsPlayerAudioStreamAvailable();
        }
        
        /// <summary>
        /// Read separately from the audio stream check, so the two results come from two distinct
        /// calls.
        /// </summary>
        public virtual TxTriState GetIsPlayerVideoStreamAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsPlayerVideoStreamAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsPlayerVideoStreamAvailable();
        }
        
        public virtual bool GetIsRecordingPaused() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsRecordingPaused", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsRecordingPaused();
        }
        
        /// <summary>
        /// This bool getter breaks the GetIs naming pattern of its neighbours, but it forwards the
        /// call the same way.
        /// </summary>
        public virtual bool GetTimeCodeReaderAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetTimeCodeReaderAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetTimeCodeReaderAvailable();
        }
        
        public virtual bool GetIsTVAudioAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsTVAudioAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsTVAudioAvailable();
        }
        
        /// <summary>
        /// Polling this in a loop makes one interop call per iteration. Nothing here caches or
        /// throttles it.
        /// </summary>
        public virtual bool GetIsTVAutoTuneRunning() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsTVAutoTuneRunning", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsTVAutoTuneRunning();
        }
        
        public virtual bool GetIsTVTunerAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsTVTunerAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsTVTunerAvailable();
        }
        
        public virtual bool GetIsVideoControlAvailable() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetIsVideoControlAvailable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetIsVideoControlAvailable();
        }
        
        /// <summary>
        /// Cursor values live only in the component. This class has no field for them, so each read
        /// asks the component again.
        /// </summary>
        public virtual TxCursors GetBusyCursor() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetBusyCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBusyCursor();
        }
        
        /// <summary>
        /// The value is forwarded without any range or enum check. Whatever TxCursors value is
        /// passed reaches the component.
        /// </summary>
        public virtual void SetBusyCursor(TxCursors value) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SetBusyCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetBusyCursor(value);
        }
        
        public virtual TxCursors GetVideoCursor() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetVideoCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVideoCursor();
        }
        
        /// <summary>
        /// Like SetBusyCursor, this throws InvalidActiveXStateException instead of storing the
        /// value when ocx is not yet set, so set cursors only after the control exists.
        /// </summary>
        public virtual void SetVideoCursor(TxCursors value) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SetVideoCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetVideoCursor(value);
        }
        
        public virtual TxCursors GetNormalCursor() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetNormalCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetNormalCursor();
        }
        
        /// <summary>
        /// Completes the three cursor get/set pairs. Each setter is a single call with no return
        /// value and no local state.
        /// </summary>
        public virtual void SetNormalCursor(TxCursors value) {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("SetNormalCursor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.SetNormalCursor(value);
        }
        
        /// <summary>
        /// A list string whose count is fetched by GetAnalogVideoStandardsCount in a separate call.
        /// </summary>
        public virtual string GetAnalogVideoStandards() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAnalogVideoStandards", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAnalogVideoStandards();
        }
        
        public virtual int GetAnalogVideoStandardsCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAnalogVideoStandardsCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAnalogVideoStandardsCount();
        }
        
        /// <summary>
        /// An int read live from the component, with no bounds applied here.
        /// </summary>
        public virtual int GetBufferCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetBufferCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBufferCount();
        }
        
        /// <summary>
        /// A single string list paired with GetASFProfilesCount below. The two calls are not
        /// atomic.
        /// </summary>
        public virtual string GetASFProfiles() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetASFProfiles", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetASFProfiles();
        }
        
        public virtual int GetASFProfilesCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetASFProfilesCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetASFProfilesCount();
        }
        
        /// <summary>
        /// An int level value passed through unclamped. Any range it follows comes from the
        /// component.
        /// </summary>
        public virtual int GetAudioBalance() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioBalance", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioBalance();
        }
        
        public virtual string GetAudioCompressorName() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioCompressorName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioCompressorName();
        }
        
        /// <summary>
        /// A separate value from GetAudioBalance, read by its own interface call.
        /// </summary>
        public virtual int GetAudioInputBalance() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioInputBalance", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputBalance();
        }
        
        public virtual int GetAudioInputLevel() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioInputLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputLevel();
        }
        
        public virtual bool GetAudioInputMono() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioInputMono", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputMono();
        }
        
        /// <summary>
        /// A list string paired with GetAudioInputsCount, read by a separate call.
        /// </summary>
        public virtual string GetAudioInputs() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioInputs", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputs();
        }
        
        public virtual int GetAudioInputsCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioInputsCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioInputsCount();
        }
        
        /// <summary>
        /// The name string is returned unchanged, and a null from the interface stays null.
        /// </summary>
        public virtual string GetAudioDeviceName() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioDeviceName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioDeviceName();
        }
        
        /// <summary>
        /// Formats come back as one string with no parsing on this side and no matching count
        /// method in this region.
        /// </summary>
        public virtual string GetAudioFormats() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioFormats", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioFormats();
        }
        
        public virtual string GetAudioRendererName() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioRendererName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioRendererName();
        }
        
        /// <summary>
        /// An int volume read live. There is no setter in this region, so this class only exposes
        /// reading it.
        /// </summary>
        public virtual int GetAudioVolume() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetAudioVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetAudioVolume();
        }
        
        /// <summary>
        /// Read on every call with no local flag, so it reflects the component's answer at that
        /// moment only.
        /// </summary>
        public virtual bool GetBusy() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetBusy", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetBusy();
        }
        
        /// <summary>
        /// Only the maximum cropping values have getters in this region. Each is read by its own
        /// call.
        /// </summary>
        public virtual int GetCropping_YMax() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCropping_YMax", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCropping_YMax();
        }
        
        public virtual int GetCropping_XMax() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCropping_XMax", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCropping_XMax();
        }
        
        /// <summary>
        /// A separate call from GetPlayerFrameRate, returned as a double in the same way.
        /// </summary>
        public virtual double GetCurrentFrameRate() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCurrentFrameRate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentFrameRate();
        }
        
        /// <summary>
        /// Returns TxCurrentState unchanged. This differs from GetPlayerState and is read by a
        /// different interface call.
        /// </summary>
        public virtual TxCurrentState GetCurrentState() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetCurrentState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentState();
        }
        
        /// <summary>
        /// A counter exposed as a double. Convert it explicitly before comparing it with the int
        /// GetDroppedFrameCount.
        /// </summary>
        public virtual double GetDeliveredFrames() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDeliveredFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDeliveredFrames();
        }
        
        /// <summary>
        /// A list string paired with GetDirectShowFiltersCount, read by its own call.
        /// </summary>
        public virtual string GetDirectShowFilters() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDirectShowFilters", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDirectShowFilters();
        }
        
        public virtual int GetDirectShowFiltersCount() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDirectShowFiltersCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDirectShowFiltersCount();
        }
        
        /// <summary>
        /// Pairs with GetDisplay_VideoWidth. The width and height are read by two calls, not one.
        /// </summary>
        public virtual int GetDisplay_VideoHeight() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDisplay_VideoHeight", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDisplay_VideoHeight();
        }
        
        public virtual int GetDisplay_VideoWidth() {
            if ((this.ocx == null)) {
                throw new AxHost.InvalidActiveXStateException("GetDisplay_VideoWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetDisplay_VideoWidth();
        }
        #endregion
        
        /// <summary>
        /// AxHost calls this to connect events. Any exception is swallowed, so a failed connection
        /// leaves the control usable for method calls but raising no events, and cookie is not
        /// assigned.
        /// </summary>
        protected override void CreateSink() {
            // Create the event multicaster and connect the event handlers.
            try {
                // The multicaster is built around this control before the connection is made, so
                // it is ready when the first callback arrives.
                this.eventMulticaster = new AxVideoGrabberNETEventMulticaster(this);
                // The connection uses ocx as its source, so AttachInterfaces must already have set
                // it. The returned cookie is the only handle DetachSink has to undo the
                // connection.
                this.cookie = new System.Windows.Forms.AxHost.ConnectionPointCookie(this.ocx, eventMulticaster, typeof(IVideoGrabberNETEvents));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// AxHost calls this when events must stop. Exceptions are swallowed so that a broken or
        /// missing connection does not interrupt teardown.
        /// </summary>
        protected override void DetachSink() {
            // Disconnect the event multicaster from the event handlers.
            try {
                // If CreateSink never assigned cookie, this call fails and the surrounding catch
                // hides the failure.
                this.cookie.Disconnect();
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// GetOcx returns the component as an untyped object. If it does not implement
        /// IVideoGrabberNET, the cast throws, the catch leaves ocx unassigned, and every method
        /// above then throws InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces() {
            // Initialize the ocx private variable
            // using the application's untyped ocx value.
            try {
                this.ocx = ((IVideoGrabberNET)(this.GetOcx()));
            }
            catch (System.Exception ) {
            }
        }

        /// <summary>
        /// Each RaiseOn method checks one field for null and calls it with the same sender and
        /// arguments. An event with no subscriber is dropped without error.
        /// </summary>
        internal void RaiseOnOnReinitializing(object sender, System.EventArgs e) {
            if ((this.reinitializingHandler != null)) {
                this.reinitializingHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The sender is forwarded exactly as received; this method does not substitute the control
        /// for it.
        /// </summary>
        internal void RaiseOnOnResizeVideo(object sender, IVideoGrabberNETEvents_OnResizeVideoEvent e) {
            if ((this.resizeVideoHandler != null)) {
                this.resizeVideoHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Handlers run synchronously inside this call. An exception thrown by a handler propagates
        /// back to whoever called this method, since nothing here catches it.
        /// </summary>
        internal void RaiseOnOnTextOverlayScrollingCompleted(object sender, IVideoGrabberNETEvents_OnTextOverlayScrollingCompletedEvent e) {
            if ((this.textOverlayScrollingCompletedHandler != null)) {
                this.textOverlayScrollingCompletedHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Follows the same null-check-then-call pattern, with its own argument type and its own
        /// field.
        /// </summary>
        internal void RaiseOnOnThreadSync(object sender, IVideoGrabberNETEvents_OnThreadSyncEvent e) {
            if ((this.threadSyncHandler != null)) {
                this.threadSyncHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Events without data use System.EventArgs instead of a dedicated argument class.
        /// </summary>
        internal void RaiseOnOnTVChannelScanCompleted(object sender, System.EventArgs e) {
            if ((this.tvChannelScanCompletedHandler != null)) {
                this.tvChannelScanCompletedHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The start of a scan has its own argument type, while the completion on
        /// RaiseOnOnTVChannelScanCompleted carries plain EventArgs.
        /// </summary>
        internal void RaiseOnOnTVChannelScanStarted(object sender, IVideoGrabberNETEvents_OnTVChannelScanStartedEvent e) {
            if ((this.tvChannelScanStartedHandler != null)) {
                this.tvChannelScanStartedHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The argument object is handed to the handler as received, without inspection.
        /// </summary>
        internal void RaiseOnOnTVChannelSelected(object sender, IVideoGrabberNETEvents_OnTVChannelSelectedEvent e) {
            if ((this.tvChannelSelectedHandler != null)) {
                this.tvChannelSelectedHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Checks its own field, so subscribing to any other event here does not deliver this one.
        /// </summary>
        internal void RaiseOnOnVideoCompressionSettings(object sender, IVideoGrabberNETEvents_OnVideoCompressionSettingsEvent e) {
            if ((this.videoCompressionSettingsHandler != null)) {
                this.videoCompressionSettingsHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Another argument-free event that forwards the sender and EventArgs unchanged.
        /// </summary>
        internal void RaiseOnOnVideoDeviceSelected(object sender, System.EventArgs e) {
            if ((this.videoDeviceSelectedHandler != null)) {
                this.videoDeviceSelectedHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Runs the handler synchronously, so the caller resumes only after the handler has
        /// returned.
        /// </summary>
        internal void RaiseOnOnVideoFromBitmapsNextFrameNeeded(object sender, IVideoGrabberNETEvents_OnVideoFromBitmapsNextFrameNeededEvent e) {
            if ((this.videoFromBitmapsNextFrameNeededHandler != null)) {
                this.videoFromBitmapsNextFrameNeededHandler(sender, e);
            }
        }
        
        /// <summary>
        /// Same pattern, with its own argument type and its own field.
        /// </summary>
        internal void RaiseOnOnFrameOverlayUsingDIB(object sender, IVideoGrabberNETEvents_OnFrameOverlayUsingDIBEvent e) {
            if ((this.frameOverlayUsingDibHandler != null)) {
                this.frameOverlayUsingDibHandler(sender, e);
            }
        }
        
        /// <summary>
        /// One of two frame progress variants, each with its own argument type and field.
        /// Subscribing to one does not deliver the other.
        /// </summary>
        internal void RaiseOnOnFrameProgress(object sender, IVideoGrabberNETEvents_OnFrameProgressEvent e) {
            if ((this.frameProgressHandler != null)) {
                this.frameProgressHandler(sender, e);
            }
        }
        
        /// <summary>
        /// The second frame progress variant, raised through a separate field from
        /// RaiseOnOnFrameProgress.
        /// </summary>
        internal void RaiseOnOnFrameProgress2(object sender, IVideoGrabberNETEvents_OnFrameProgress2Event e) {
            if ((this.frameProgress2Handler != null)) {
                this.frameProgress2Handler(sender, e);
            }
        }
        
        /// <summary>
        /// The last raise method here. It carries plain EventArgs and, like the rest, does nothing
        /// when no handler is present.
        /// </summary>
        internal void RaiseOnOnGraphBuilt(object sender, System.EventArgs e) {
            if ((this.graphBuiltHandler != null)) {
                this.graphBuiltHandler(sender, e);
            }
        }
    }
}
