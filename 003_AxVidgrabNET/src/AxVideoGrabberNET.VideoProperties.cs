/*
 * Exposes a group of video settings of the wrapped ActiveX control as .NET properties on the
 * AxVideoGrabberNET host. Every property follows one pattern. Its getter and setter first check
 * that the ocx field refers to a control object. If it does not, they throw
 * AxHost.InvalidActiveXStateException naming the property and the accessor kind. Otherwise they
 * forward the call unchanged to the member of the same name on ocx. No value is stored, converted
 * or validated on this side, so the control itself holds all the state these properties read and
 * write, and none of them can be used while ocx is null.
 */
namespace AxVidgrab_NET
{
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    using Vidgrab_NET;

    public partial class AxVideoGrabberNET : AxHost
    {
        /// <summary>
        /// DispId 970 is 0x3CA in hex. Each later property carries an ID one higher, up to 0x3EE on
        /// ZoomCoeff, so the 37 properties here fill one unbroken range of dispatch IDs. Hidden
        /// serialization keeps the Windows Forms designer from writing this value into generated
        /// initialization code, so any setting must be applied in code at runtime, once the control
        /// exists.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(970)]
        public virtual int VideoCompression_WindowSize
        {
            // Reads from the control on every call and caches nothing, so two reads can return
            // different values if the control's own state changes between them.
            get
            {
                // The null check comes before any use of ocx, so an early call raises a
                // descriptive InvalidActiveXStateException rather than a NullReferenceException
                // from the member access below.
                if (this.ocx == null)
                {
                    // PropertyGet tells the exception which accessor failed, and the setter passes
                    // PropertySet, so the same property name gives two distinguishable errors.
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_WindowSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCompression_WindowSize;
            }
            // Passes the int through as it is. A negative or out-of-range value is not rejected by
            // the wrapper.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_WindowSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoCompression_WindowSize = value;
            }
        }

        /// <summary>
        /// 0x3CB, one after VideoCompression_WindowSize. Like every property here it is virtual, so
        /// a subclass of AxVideoGrabberNET can override an accessor, for instance to add its own
        /// checks before delegating to the base implementation.
        /// </summary>
        [DispId(0x3cb), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCompressor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompressor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCompressor;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompressor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoCompressor = value;
            }
        }

        /// <summary>
        /// 0x3CC, a bool. The wrapper applies no conversion in either direction and returns exactly
        /// what the ocx member yields.
        /// </summary>
        [DispId(0x3cc), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool VideoControlSettings
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoControlSettings", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoControlSettings;
            }
            // The guard is repeated in each setter rather than shared. A setter called too early
            // therefore throws before any value reaches the control.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoControlSettings", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoControlSettings = value;
            }
        }

        /// <summary>
        /// 0x3CD, a plain int. Which numbers are meaningful is up to the control, and the wrapper
        /// neither lists nor checks them.
        /// </summary>
        [DispId(0x3cd), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoFormat
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFormat", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFormat;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFormat", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFormat = value;
            }
        }

        /// <summary>
        /// 0x3CE, typed TxFileSort from the Vidgrab_NET namespace. The value crosses in both
        /// directions as that same type, so callers use exactly the type the ocx member is declared
        /// with.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3ce)]
        public virtual TxFileSort VideoFromImages_BitmapsSortedBy
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_BitmapsSortedBy", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFromImages_BitmapsSortedBy;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_BitmapsSortedBy", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFromImages_BitmapsSortedBy = value;
            }
        }

        /// <summary>
        /// 0x3CF, a bool. The wrapper enforces no relation among the VideoFromImages_ properties,
        /// so each can be set on its own and in any order.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3cf)]
        public virtual bool VideoFromImages_RepeatIndefinitely
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_RepeatIndefinitely", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFromImages_RepeatIndefinitely;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_RepeatIndefinitely", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFromImages_RepeatIndefinitely = value;
            }
        }

        /// <summary>
        /// 0x3D0, a string. The getter returns whatever string the control supplies. The setter
        /// forwards its argument untouched, null or empty included, with no path normalization or
        /// existence check here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d0)]
        public virtual string VideoFromImages_SourceDirectory
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_SourceDirectory", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFromImages_SourceDirectory;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_SourceDirectory", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFromImages_SourceDirectory = value;
            }
        }

        /// <summary>
        /// 0x3D1, a string handled like VideoFromImages_SourceDirectory. The wrapper neither trims
        /// nor validates the file name before passing it on.
        /// </summary>
        [DispId(0x3d1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoFromImages_TemporaryFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_TemporaryFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFromImages_TemporaryFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoFromImages_TemporaryFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoFromImages_TemporaryFile = value;
            }
        }

        /// <summary>
        /// 0x3D2, an int. Because the setter forwards at once, each assignment reaches the control
        /// immediately rather than being batched with other settings.
        /// </summary>
        [DispId(0x3d2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoInput
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoInput", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoInput;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoInput", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoInput = value;
            }
        }

        /// <summary>
        /// 0x3D3 opens the VideoProcessing_ group, which runs through 0x3DE. Brightness is an int
        /// with no bounds applied by the wrapper.
        /// </summary>
        [DispId(0x3d3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoProcessing_Brightness
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Brightness", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Brightness;
            }
            // A value such as -1000 is forwarded unchanged; clamping, if any, is left to the
            // control.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Brightness", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Brightness = value;
            }
        }

        /// <summary>
        /// 0x3D4, an int. It has the same shape as Brightness and differs only in the forwarded
        /// member and the name given to the exception.
        /// </summary>
        [DispId(0x3d4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoProcessing_Contrast
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Contrast", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Contrast;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Contrast", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Contrast = value;
            }
        }

        /// <summary>
        /// 0x3D5, typed TxVideoDeinterlacing. The two attributes appear in a different order than
        /// on some neighbours, which makes no difference, since attribute order carries no meaning
        /// in C#.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d5)]
        public virtual TxVideoDeinterlacing VideoProcessing_Deinterlacing
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Deinterlacing", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Deinterlacing;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Deinterlacing", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Deinterlacing = value;
            }
        }

        /// <summary>
        /// 0x3D6, a bool. Reading it queries the control again, so the result reflects the
        /// control's state, not necessarily the last value assigned through this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d6)]
        public virtual bool VideoProcessing_FlipHorizontal
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_FlipHorizontal", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_FlipHorizontal;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_FlipHorizontal", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_FlipHorizontal = value;
            }
        }

        /// <summary>
        /// 0x3D7, a bool, set independently of VideoProcessing_FlipHorizontal; the wrapper imposes
        /// no relation between the two flags.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d7)]
        public virtual bool VideoProcessing_FlipVertical
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_FlipVertical", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_FlipVertical;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_FlipVertical", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_FlipVertical = value;
            }
        }

        /// <summary>
        /// 0x3D8, a bool. The exception's property name is a string literal, not nameof, so
        /// renaming the property also requires editing both literals or errors will name the old
        /// property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d8)]
        public virtual bool VideoProcessing_GrayScale
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_GrayScale", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_GrayScale;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_GrayScale", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_GrayScale = value;
            }
        }

        /// <summary>
        /// 0x3D9, an int forwarded as is in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3d9)]
        public virtual int VideoProcessing_Hue
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Hue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Hue;
            }
            // Like every setter here, it reaches the control only after the null guard has passed.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Hue", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Hue = value;
            }
        }

        /// <summary>
        /// 0x3DA, a bool, a separate switch from VideoProcessing_GrayScale as far as the wrapper is
        /// concerned.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3da)]
        public virtual bool VideoProcessing_InvertColors
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_InvertColors", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_InvertColors;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_InvertColors", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_InvertColors = value;
            }
        }

        /// <summary>
        /// 0x3DB, an int. The name is spelled the same as the ocx member it forwards to, so
        /// renaming this property alone does not change which member is called.
        /// </summary>
        [DispId(0x3db), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoProcessing_Pixellization
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Pixellization", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Pixellization;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Pixellization", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Pixellization = value;
            }
        }

        /// <summary>
        /// 0x3DC. Saturation is declared before VideoProcessing_Rotation (0x3DD), so the IDs follow
        /// declaration order rather than alphabetical order. Each DispId has to stay distinct
        /// within the control's dispatch interface.
        /// </summary>
        [DispId(0x3dc), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoProcessing_Saturation
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Saturation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Saturation;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Saturation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Saturation = value;
            }
        }

        /// <summary>
        /// 0x3DD, typed TxVideoRotation and forwarded unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3dd)]
        public virtual TxVideoRotation VideoProcessing_Rotation
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Rotation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_Rotation;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_Rotation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_Rotation = value;
            }
        }

        /// <summary>
        /// 0x3DE closes the VideoProcessing_ group. The double is forwarded without rounding or
        /// wrapping, so assigning 450.0 hands 450.0 to the control, not 90.0.
        /// </summary>
        [DispId(0x3de), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double VideoProcessing_RotationCustomAngle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_RotationCustomAngle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoProcessing_RotationCustomAngle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoProcessing_RotationCustomAngle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoProcessing_RotationCustomAngle = value;
            }
        }

        /// <summary>
        /// 0x3DF, a bool with the same forwarding pattern as VideoControlSettings.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3df)]
        public virtual bool VideoQualitySettings
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoQualitySettings", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoQualitySettings;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoQualitySettings", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoQualitySettings = value;
            }
        }

        /// <summary>
        /// 0x3E0, typed TxVideoRenderer and passed through in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e0)]
        public virtual TxVideoRenderer VideoRenderer
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRenderer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoRenderer;
            }
            // Assigning while ocx is null throws with PropertySet, and nothing is recorded to be
            // applied later.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRenderer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoRenderer = value;
            }
        }

        /// <summary>
        /// 0x3E1, typed TxVideoRendererExternal. The wrapper links it to neither VideoRenderer nor
        /// VideoRendererExternalIndex.
        /// </summary>
        [DispId(0x3e1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual TxVideoRendererExternal VideoRendererExternal
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRendererExternal", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoRendererExternal;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRendererExternal", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoRendererExternal = value;
            }
        }

        /// <summary>
        /// 0x3E2, an index handed over as is. A value such as -1, or one past the last valid entry,
        /// is not caught here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e2)]
        public virtual int VideoRendererExternalIndex
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRendererExternalIndex", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoRendererExternalIndex;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoRendererExternalIndex", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoRendererExternalIndex = value;
            }
        }

        /// <summary>
        /// 0x3E3, an int. As with VideoFormat, the meaning of each number belongs to the control,
        /// not to this wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e3)]
        public virtual int VideoSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSize = value;
            }
        }

        /// <summary>
        /// 0x3E4, typed TxVideoSource.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e4)]
        public virtual TxVideoSource VideoSource
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSource;
            }
            // Forwards immediately, so a change of source reaches the control the moment it is
            // assigned.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSource = value;
            }
        }

        /// <summary>
        /// 0x3E5, a string. The wrapper does not tell a file path from a URL and checks neither.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e5)]
        public virtual string VideoSource_FileOrURL
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSource_FileOrURL;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSource_FileOrURL = value;
            }
        }

        /// <summary>
        /// 0x3E6, a double. It and VideoSource_FileOrURL_StopTime are independent; nothing here
        /// requires start below stop, so a start of 10.0 with a stop of 5.0 is forwarded unchanged.
        /// </summary>
        [DispId(0x3e6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double VideoSource_FileOrURL_StartTime
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL_StartTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSource_FileOrURL_StartTime;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL_StartTime", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSource_FileOrURL_StartTime = value;
            }
        }

        /// <summary>
        /// 0x3E7, a double forwarded without rounding, paired by name with
        /// VideoSource_FileOrURL_StartTime.
        /// </summary>
        [DispId(0x3e7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double VideoSource_FileOrURL_StopTime
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL_StopTime", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSource_FileOrURL_StopTime;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSource_FileOrURL_StopTime", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSource_FileOrURL_StopTime = value;
            }
        }

        /// <summary>
        /// 0x3E8, an int with no checking here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e8)]
        public virtual int VideoSubtype
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSubtype", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSubtype;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoSubtype", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoSubtype = value;
            }
        }

        /// <summary>
        /// 0x3E9, a bool read from and written to the control directly.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3e9)]
        public virtual bool VideoVisibleWhenStopped
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoVisibleWhenStopped", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoVisibleWhenStopped;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoVisibleWhenStopped", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VideoVisibleWhenStopped = value;
            }
        }

        /// <summary>
        /// 0x3EA, an int forwarded as is.
        /// </summary>
        [DispId(0x3ea), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VirtualVideoStreamControl
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VirtualVideoStreamControl", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VirtualVideoStreamControl;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VirtualVideoStreamControl", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VirtualVideoStreamControl = value;
            }
        }

        /// <summary>
        /// 0x3EB, an int shaped exactly like VirtualVideoStreamControl; only the forwarded member
        /// and the exception name differ.
        /// </summary>
        [DispId(0x3eb), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VirtualAudioStreamControl
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VirtualAudioStreamControl", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VirtualAudioStreamControl;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VirtualAudioStreamControl", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VirtualAudioStreamControl = value;
            }
        }

        /// <summary>
        /// 0x3EC, typed TxVuMeter.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3ec)]
        public virtual TxVuMeter VuMeter
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VuMeter", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VuMeter;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VuMeter", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VuMeter = value;
            }
        }

        /// <summary>
        /// 0x3ED, typed TxWebcamStillCaptureButton, passed through in both directions.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x3ed)]
        public virtual TxWebcamStillCaptureButton WebcamStillCaptureButton
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WebcamStillCaptureButton", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.WebcamStillCaptureButton;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("WebcamStillCaptureButton", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.WebcamStillCaptureButton = value;
            }
        }

        /// <summary>
        /// 0x3EE, which is 1006 = 970 + 36, the last of the 37 consecutive dispatch IDs in this
        /// group.
        /// </summary>
        [DispId(0x3ee), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ZoomCoeff
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZoomCoeff", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ZoomCoeff;
            }
            // Passes the int on unchanged. Zero or a negative value is not rejected by the
            // wrapper.
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ZoomCoeff", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ZoomCoeff = value;
            }
        }
    }
}
