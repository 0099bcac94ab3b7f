/*
 * Exposes a block of the hosted ActiveX control's properties as .NET properties on this AxHost
 * wrapper, each one passing a read or write straight to the ocx field and handing the value back
 * unchanged. Every accessor first tests ocx for null. If it is null, the accessor throws
 * AxHost.InvalidActiveXStateException carrying the property name and whether a get or a set was
 * tried, so these members work only while ocx is set. The properties keep no state of their own,
 * and ocx is the single object they all read from and write to. Each one is hidden from the
 * Properties window and from designer serialization, and carries a dispatch ID numbered in
 * sequence from 619 up to 667.
 */
namespace AxVidgrab_NET {
    
    
    public partial class AxVideoGrabberNET : System.Windows.Forms.AxHost {
        
        /// <summary>
        /// ImageOverlaySelector has both a getter and a setter, and both go to ocx on every call,
        /// with no backing field in the wrapper. Browsable(false) keeps it off the Properties
        /// window, and the Hidden serialization setting stops the designer from writing it into
        /// InitializeComponent. It can therefore only be given a value from code, while ocx is set.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(619)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlaySelector {
            get {
                // The null test has to come before the dereference on the return line. Without it,
                // a missing control would show up as a bare NullReferenceException rather than an
                // exception that names ImageOverlaySelector and PropertyGet.
                if ((this.ocx == null)) {
                    // The name string here is what identifies the member in the exception, so it
                    // has to change along with the property if the property is renamed.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageOverlaySelector", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlaySelector;
            }
            set {
                // The setter repeats the guard with PropertySet. A write such as
                // ImageOverlaySelector = 2 made while ocx is null is reported as a failed set, and
                // the value never reaches the control.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageOverlaySelector", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The value goes through with no range check, so this wrapper enforces no limits
                // on it.
                this.ocx.ImageOverlaySelector = value;
            }
        }
        
        /// <summary>
        /// Read-only double, so an assignment to ImageRatio fails at compile time instead of
        /// reaching ocx. DispId 620 is the identifier used when the member is called late-bound
        /// through IDispatch, so it has to keep matching the control's own interface.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(620)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double ImageRatio {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ImageRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageRatio;
            }
        }
        
        /// <summary>
        /// Read-only bool, read from ocx at the moment of each call. Nothing is cached in the
        /// wrapper, so two reads can return different values if the control's value changes between
        /// them.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(621)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool InFrameProgressEvent {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("InFrameProgressEvent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InFrameProgressEvent;
            }
        }
        
        /// <summary>
        /// Read-only bool. Like every getter in this block, it throws InvalidActiveXStateException
        /// with PropertyGet whenever ocx is null, here carrying "IsAnalogVideoDecoderAvailable".
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(622)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsAnalogVideoDecoderAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsAnalogVideoDecoderAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsAnalogVideoDecoderAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool passed straight through from ocx. The property is virtual, so a subclass
        /// can override it, and an override that does not call the base getter also drops this null
        /// guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(623)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsAudioCrossbarAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsAudioCrossbarAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsAudioCrossbarAvailable;
            }
        }
        
        /// <summary>
        /// Returns a Vidgrab_NET.TxTriState rather than a bool. The wrapper hands back whatever
        /// enum value ocx gives and does not map or narrow it, so callers have to deal with every
        /// member of that enum.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(624)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTriState IsAudioInputBalanceAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsAudioInputBalanceAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsAudioInputBalanceAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool, forwarded from ocx behind the same null guard as the neighbouring
        /// members.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(625)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsCameraControlAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsCameraControlAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsCameraControlAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool. The getter body is only the null check and one forwarding read, so its
        /// result depends entirely on the control behind ocx.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(626)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsDigitalVideoIn {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsDigitalVideoIn", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsDigitalVideoIn;
            }
        }
        
        /// <summary>
        /// Read-only bool. Like the rest of this block, it is hidden from the Properties window and
        /// from designer serialization, so it is reachable only from code at run time.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(627)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsDVCommandAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsDVCommandAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsDVCommandAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool, read afresh from ocx on each access. The wrapper keeps no copy, so
        /// polling it in a loop makes one call into ocx per pass.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(628)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsHorizontalSyncLocked {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsHorizontalSyncLocked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsHorizontalSyncLocked;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 629, forwarded from ocx behind the usual null guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(629)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsMpegStream {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsMpegStream", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsMpegStream;
            }
        }
        
        /// <summary>
        /// Another TxTriState getter. As with IsAudioInputBalanceAvailable, the enum value from ocx
        /// is returned untouched, so a caller cannot use the result directly as a plain true or
        /// false.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(630)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTriState IsPlayerAudioStreamAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsPlayerAudioStreamAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsPlayerAudioStreamAvailable;
            }
        }
        
        /// <summary>
        /// Same shape as IsPlayerAudioStreamAvailable, but reads ocx.IsPlayerVideoStreamAvailable.
        /// The two are separate calls, so reading both gives two independent reads of the control.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(631)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTriState IsPlayerVideoStreamAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsPlayerVideoStreamAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsPlayerVideoStreamAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool. The wrapper declares no setter here, so callers can only read this value
        /// through the property, not change it.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(632)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsRecordingPaused {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsRecordingPaused", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsRecordingPaused;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 633, forwarded from ocx with the PropertyGet guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(633)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsTimeCodeReaderAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsTimeCodeReaderAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsTimeCodeReaderAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from ocx. The name string in the exception has to stay
        /// "IsTVTunerAvailable" to match the property.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(634)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsTVTunerAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsTVTunerAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsTVTunerAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool, read from ocx on every access. Nothing is cached, so its value is only
        /// as current as the moment of the call.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(635)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsTVAutoTuneRunning {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsTVAutoTuneRunning", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsTVAutoTuneRunning;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 636, forwarded from ocx behind the shared null guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(636)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsTVAudioAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsTVAudioAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsTVAudioAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool. Like its neighbours, it is virtual, hidden from the designer, and
        /// forwards a single read to ocx.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(637)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsVideoControlAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsVideoControlAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsVideoControlAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 638, forwarded unchanged from ocx.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(638)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsVideoCrossbarAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsVideoCrossbarAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsVideoCrossbarAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool, taken from ocx at call time with no local state in the wrapper.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(639)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsVideoInterlaced {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsVideoInterlaced", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsVideoInterlaced;
            }
        }
        
        /// <summary>
        /// Read-only bool forwarded from ocx. A null ocx yields InvalidActiveXStateException naming
        /// "IsVideoQualityAvailable" with PropertyGet.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(640)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsVideoQualityAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsVideoQualityAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsVideoQualityAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 641, forwarded unchanged.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(641)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsVideoPortAvailable {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsVideoPortAvailable", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsVideoPortAvailable;
            }
        }
        
        /// <summary>
        /// Read-only bool, the last of the Is getters in this block, forwarded from ocx with the
        /// same guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(642)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool IsWDMVideoDriver {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("IsWDMVideoDriver", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.IsWDMVideoDriver;
            }
        }
        
        /// <summary>
        /// Read-only string, returned exactly as ocx supplies it. The wrapper does no path
        /// handling, trimming or substitution, so callers should check the result before using it
        /// as a file path.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(643)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Last_BurstFrameCapture_FileName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Last_BurstFrameCapture_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Last_BurstFrameCapture_FileName;
            }
        }
        
        /// <summary>
        /// Read-only string forwarded from ocx. Like Last_BurstFrameCapture_FileName, it is fetched
        /// on each read rather than stored, so it reflects whatever the control holds at that
        /// moment.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(644)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Last_CaptureFrameTo_FileName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Last_CaptureFrameTo_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Last_CaptureFrameTo_FileName;
            }
        }
        
        /// <summary>
        /// Read-only string with dispatch ID 645, passed through without any processing.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(645)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Last_Recording_FileName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Last_Recording_FileName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Last_Recording_FileName;
            }
        }
        
        /// <summary>
        /// Read-only string, forwarded from ocx behind the usual PropertyGet guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(646)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Last_Clip_Played {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Last_Clip_Played", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Last_Clip_Played;
            }
        }
        
        /// <summary>
        /// Read-only double forwarded from ocx. The wrapper applies no scaling or rounding, so the
        /// value arrives exactly as the control reports it.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(647)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double MotionDetector_GlobalMotionRatio {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionDetector_GlobalMotionRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MotionDetector_GlobalMotionRatio;
            }
        }
        
        /// <summary>
        /// Read-only int forwarded from ocx. This property and MotionDetector_GridYCount are
        /// separate calls, so code that reads both to size a grid gets two independent reads of the
        /// control.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(648)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MotionDetector_GridXCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionDetector_GridXCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MotionDetector_GridXCount;
            }
        }
        
        /// <summary>
        /// Companion to MotionDetector_GridXCount. It forwards ocx.MotionDetector_GridYCount as an
        /// int, with the same null guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(649)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MotionDetector_GridYCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionDetector_GridYCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MotionDetector_GridYCount;
            }
        }
        
        /// <summary>
        /// Read-only bool with dispatch ID 650, forwarded from ocx. The wrapper does not check it
        /// against the two grid counts above.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(650)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool MotionDetector_IsGridValid {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MotionDetector_IsGridValid", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MotionDetector_IsGridValid;
            }
        }
        
        /// <summary>
        /// Read-write property typed as Vidgrab_NET.TxMpegStreamType. Both directions pass the enum
        /// value through unchanged, and each checks ocx for null before touching it.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(651)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxMpegStreamType MpegStreamType {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MpegStreamType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MpegStreamType;
            }
            // The setter forwards any TxMpegStreamType value without checking it, including an
            // integer cast to the enum that names no member. This wrapper rejects none of them.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MpegStreamType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MpegStreamType = value;
            }
        }
        
        /// <summary>
        /// Read-only string with dispatch ID 652, forwarded from ocx.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(652)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string MultiplexerName {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiplexerName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiplexerName;
            }
        }
        
        /// <summary>
        /// Read-only string, returned as ocx gives it. The wrapper does not split or parse it.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(653)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string Multiplexers {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Multiplexers", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Multiplexers;
            }
        }
        
        /// <summary>
        /// Read-only int forwarded from ocx. It is fetched separately from Multiplexers, so a count
        /// and a list read one after the other come from two distinct calls.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(654)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int MultiplexersCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MultiplexersCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MultiplexersCount;
            }
        }
        
        /// <summary>
        /// Read-write int with no bounds check in the wrapper, so any index is passed straight on.
        /// An increment such as PlaylistIndex++ makes two ocx calls, a get and then a set, each
        /// with its own null check.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(655)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PlaylistIndex {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlaylistIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlaylistIndex;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlaylistIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PlaylistIndex = value;
            }
        }
        
        /// <summary>
        /// Read-only string with dispatch ID 656, forwarded from ocx.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(656)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string PlayerAudioCodec {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerAudioCodec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerAudioCodec;
            }
        }
        
        /// <summary>
        /// Read-write double. Reads and writes both go straight to ocx, and the setter adds no
        /// validation of its own.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(657)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double PlayerDuration {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerDuration", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerDuration;
            }
            // Writing while ocx is null throws with PropertySet and "PlayerDuration", and the
            // control is left untouched.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerDuration", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PlayerDuration = value;
            }
        }
        
        /// <summary>
        /// Read-only double. The value is returned as the double that ocx provides, with no
        /// conversion to an integer type.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(658)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double PlayerFrameCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerFrameCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerFrameCount;
            }
        }
        
        /// <summary>
        /// Read-write double with dispatch ID 659. Assigning it forwards the value to ocx with no
        /// range check in the wrapper.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(659)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double PlayerFramePosition {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerFramePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerFramePosition;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerFramePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PlayerFramePosition = value;
            }
        }
        
        /// <summary>
        /// Read-only int forwarded from ocx. The wrapper does not clamp it to any range.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(660)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int PlayerOpenProgressPercent {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerOpenProgressPercent", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerOpenProgressPercent;
            }
        }
        
        /// <summary>
        /// Read-only Vidgrab_NET.TxPlayerState, forwarded unchanged from ocx. As with the other
        /// enum getters, the wrapper does no mapping.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(661)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxPlayerState PlayerState {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerState", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerState;
            }
        }
        
        /// <summary>
        /// Read-write double with dispatch ID 662, and both accessors forward to ocx. A read right
        /// after a write returns whatever the control then reports, and the wrapper does not force
        /// that to equal the value just assigned.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(662)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double PlayerTimePosition {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerTimePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerTimePosition;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerTimePosition", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PlayerTimePosition = value;
            }
        }
        
        /// <summary>
        /// Read-only double, forwarded from ocx behind the PropertyGet guard.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(663)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual double PlayerFrameRate {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerFrameRate", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerFrameRate;
            }
        }
        
        /// <summary>
        /// Read-only string with dispatch ID 664, forwarded unchanged.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(664)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual string PlayerVideoCodec {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PlayerVideoCodec", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PlayerVideoCodec;
            }
        }
        
        /// <summary>
        /// Read-write int. The setter passes any int to ocx as it is, negative values included.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(665)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int RecordingBacktimedFramesCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingBacktimedFramesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecordingBacktimedFramesCount;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingBacktimedFramesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecordingBacktimedFramesCount = value;
            }
        }
        
        /// <summary>
        /// Read-write bool, and the only bool in this block with a setter. Like the other setters,
        /// it throws InvalidActiveXStateException with PropertySet if ocx is null.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(666)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual bool RecordingCanPause {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingCanPause", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecordingCanPause;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingCanPause", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.RecordingCanPause = value;
            }
        }
        
        /// <summary>
        /// Read-only int carrying 667, the highest dispatch ID in this block. It forwards
        /// ocx.RecordingHeight with the same null guard as every other getter here.
        /// </summary>
        [System.ComponentModel.Browsable(false)]
        [System.Runtime.InteropServices.DispIdAttribute(667)]
        [System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)]
        public virtual int RecordingHeight {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.RecordingHeight;
            }
        }
    }
}
