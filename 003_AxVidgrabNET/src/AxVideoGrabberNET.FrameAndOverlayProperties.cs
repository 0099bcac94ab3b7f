/*
 * Exposes frame-capture, cropping, image-overlay, JPEG, logo, audio-mix and mosaic settings of a
 * hosted ActiveX video component as ordinary .NET properties on the AxHost-derived wrapper. Every
 * accessor follows one pattern: it checks the shared ocx field, throws
 * AxHost.InvalidActiveXStateException when ocx is null, and otherwise reads or writes the
 * same-named member on ocx with no conversion, caching or validation. The only state involved is
 * ocx, so callers must not touch any of these properties until ocx has been assigned. DispId
 * values run consecutively from 0x337 to 0x35b, one per property, and every property is hidden
 * from designer serialization.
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
        /// DispId 0x337 (823 decimal) binds this property to the matching dispatch member of the
        /// component. Hidden stops the Windows Forms designer from writing the value into generated
        /// code, so it has to be set in runtime code once ocx exists. Being virtual, a subclass can
        /// override it, but an override that drops the null check loses the named exception.
        /// </summary>
        [DispId(0x337), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Cropping_X
        {
            // Nothing is cached in the wrapper: each read goes straight to ocx, so the result is
            // whatever the component holds at that moment.
            get
            {
                // This null check appears in every accessor in the file. Without it, the next
                // statement would raise a NullReferenceException instead of an exception that
                // names the property.
                if (this.ocx == null)
                {
                    // The string passed here matches the property name and PropertyGet marks a
                    // read, so the exception message identifies which member was read too early.
                    throw new AxHost.InvalidActiveXStateException("Cropping_X", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cropping_X;
            }
            set
            {
                // The setter repeats the guard on its own, because a write can happen before any
                // read and cannot rely on an earlier check.
                if (this.ocx == null)
                {
                    // PropertySet marks a write within the same exception type, so a caller can
                    // tell whether a get or a set failed.
                    throw new AxHost.InvalidActiveXStateException("Cropping_X", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The int goes to ocx unchanged; no range or sign check is done here, so a
                // negative or very large coordinate reaches the component as is.
                this.ocx.Cropping_X = value;
            }
        }

        /// <summary>
        /// Second cropping coordinate; its DispId 0x338 is one above Cropping_X, and it uses the
        /// same get/set guard and pass-through as Cropping_X.
        /// </summary>
        [DispId(0x338), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Cropping_Y
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cropping_Y", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cropping_Y;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cropping_Y", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // As with Cropping_X, the value is forwarded with no bounds check in the wrapper.
                this.ocx.Cropping_Y = value;
            }
        }

        /// <summary>
        /// Unlike the two integer cropping coordinates, this is a double, so a fractional value
        /// such as 1.5 passes to ocx without any rounding in the wrapper.
        /// </summary>
        [DispId(0x339), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double Cropping_Zoom
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cropping_Zoom", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Cropping_Zoom;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Cropping_Zoom", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The double is forwarded bit for bit; values like zero, negative numbers or NaN
                // are not filtered here.
                this.ocx.Cropping_Zoom = value;
            }
        }

        /// <summary>
        /// Boolean switch forwarded verbatim. Because the wrapper keeps no copy, assigning the
        /// value ocx already holds still makes a call into the component.
        /// </summary>
        [DispId(0x33a), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FixFlickerOrBlackCapture
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FixFlickerOrBlackCapture", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FixFlickerOrBlackCapture;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FixFlickerOrBlackCapture", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FixFlickerOrBlackCapture = value;
            }
        }

        /// <summary>
        /// A bool that ocx stores and reports. The wrapper neither reads nor changes any overlay
        /// property when this is set, so it stays independent of the ImageOverlay members further
        /// down.
        /// </summary>
        [DispId(0x33b), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FrameCaptureWithoutOverlay
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureWithoutOverlay", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameCaptureWithoutOverlay;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureWithoutOverlay", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameCaptureWithoutOverlay = value;
            }
        }

        /// <summary>
        /// FrameCaptureHeight (0x33c) and FrameCaptureWidth (0x33d) are separate properties.
        /// Changing both sizes means two separate calls into ocx, and nothing here applies them
        /// together or keeps them in proportion.
        /// </summary>
        [DispId(0x33c), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int FrameCaptureHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameCaptureHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureHeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Zero or negative heights are not rejected in the wrapper; they are handed to ocx
                // as given.
                this.ocx.FrameCaptureHeight = value;
            }
        }

        /// <summary>
        /// Width half of the size pair. Each assignment reaches ocx on its own, so between the two
        /// calls the component briefly holds the new width with the old height, or the reverse.
        /// </summary>
        [DispId(0x33d), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int FrameCaptureWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureWidth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameCaptureWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureWidth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameCaptureWidth = value;
            }
        }

        /// <summary>
        /// Integer zoom value, in contrast to the double Cropping_Zoom. A fractional zoom cannot be
        /// expressed here; any conversion to int happens in the caller before the setter runs.
        /// </summary>
        [DispId(0x33e), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int FrameCaptureZoomSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureZoomSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameCaptureZoomSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameCaptureZoomSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameCaptureZoomSize = value;
            }
        }

        /// <summary>
        /// Typed with TxFrameGrabber from the Vidgrab_NET namespace, the same type ocx exposes, so
        /// no conversion is needed in either direction. DispId 0x33f is 831 decimal.
        /// </summary>
        [DispId(0x33f), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxFrameGrabber FrameGrabber
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameGrabber", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameGrabber;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameGrabber", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The caller's TxFrameGrabber value is handed on as is; the wrapper does no
                // mapping.
                this.ocx.FrameGrabber = value;
            }
        }

        /// <summary>
        /// Uses the Vidgrab_NET type TxFrameGrabberRGBFormat directly, like FrameGrabber one DispId
        /// earlier, and follows the same guarded pass-through.
        /// </summary>
        [DispId(0x340), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxFrameGrabberRGBFormat FrameGrabberRGBFormat
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameGrabberRGBFormat", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameGrabberRGBFormat;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameGrabberRGBFormat", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameGrabberRGBFormat = value;
            }
        }

        /// <summary>
        /// Boolean flag forwarded without interpretation. The wrapper does no frame-number
        /// arithmetic of its own, so any offset between zero-based and one-based counting is
        /// handled only by ocx.
        /// </summary>
        [DispId(0x341), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FrameNumberStartsFromZero
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameNumberStartsFromZero", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameNumberStartsFromZero;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameNumberStartsFromZero", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FrameNumberStartsFromZero = value;
            }
        }

        /// <summary>
        /// A double, so non-integer rates such as 29.97 reach ocx intact rather than being
        /// truncated to 29 as an int property would require.
        /// </summary>
        [DispId(0x342), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double FrameRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameRate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FrameRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("FrameRate", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No positivity check is made here; a zero or negative rate is passed straight
                // through.
                this.ocx.FrameRate = value;
            }
        }

        /// <summary>
        /// First of fourteen underscore-named ImageOverlay members, with DispIds 0x343 through
        /// 0x350. Each is an independent pass-through, so none of them is checked against the
        /// others or against ImageOverlayEnabled in the wrapper.
        /// </summary>
        [DispId(0x343), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlay_AlphaBlend
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_AlphaBlend", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_AlphaBlend;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_AlphaBlend", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_AlphaBlend = value;
            }
        }

        /// <summary>
        /// An int paired with the ImageOverlay_AlphaBlend bool one DispId earlier. The two are set
        /// separately, and the wrapper keeps no link between them.
        /// </summary>
        [DispId(0x344), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_AlphaBlendValue
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_AlphaBlendValue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_AlphaBlendValue;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_AlphaBlendValue", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // No range is enforced here, so a value outside whatever span the component
                // accepts is still forwarded unchanged.
                this.ocx.ImageOverlay_AlphaBlendValue = value;
            }
        }

        /// <summary>
        /// Boolean switch beside the two chroma-key values that follow (0x346 and 0x347), each of
        /// which is a separate property with its own call into ocx.
        /// </summary>
        [DispId(0x345), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlay_ChromaKey
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKey", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_ChromaKey;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKey", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_ChromaKey = value;
            }
        }

        /// <summary>
        /// Integer percentage passed through without clamping; a value like 150 or -5 reaches ocx
        /// exactly as supplied.
        /// </summary>
        [DispId(0x346), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_ChromaKeyLeewayPercent
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKeyLeewayPercent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_ChromaKeyLeewayPercent;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKeyLeewayPercent", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_ChromaKeyLeewayPercent = value;
            }
        }

        /// <summary>
        /// The colour travels as one int. The wrapper does not split it into channels or combine
        /// channels into it; callers that hold separate red, green and blue values must pack them
        /// before assigning.
        /// </summary>
        [DispId(0x347), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_ChromaKeyRGBColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKeyRGBColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_ChromaKeyRGBColor;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_ChromaKeyRGBColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_ChromaKeyRGBColor = value;
            }
        }

        /// <summary>
        /// ImageOverlay_Height, _LeftLocation, _TopLocation and _Width are four independent ints.
        /// Moving or resizing the overlay takes up to four separate calls, and nothing here groups
        /// them into one update.
        /// </summary>
        [DispId(0x348), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_Height
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Height", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_Height;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Height", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_Height = value;
            }
        }

        /// <summary>
        /// Horizontal position, forwarded as given. Negative values are not rejected in the
        /// wrapper.
        /// </summary>
        [DispId(0x349), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_LeftLocation
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_LeftLocation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_LeftLocation;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_LeftLocation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_LeftLocation = value;
            }
        }

        /// <summary>
        /// A double, so fractional angles such as 12.5 are preserved. No normalisation to a fixed
        /// range is done here, so 370 and 10 are forwarded as different values.
        /// </summary>
        [DispId(0x34a), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double ImageOverlay_RotationAngle
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_RotationAngle", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_RotationAngle;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_RotationAngle", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_RotationAngle = value;
            }
        }

        /// <summary>
        /// Boolean forwarded as is; the wrapper does not change ImageOverlay_Width or _Height when
        /// it is set.
        /// </summary>
        [DispId(0x34b), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlay_StretchToVideoSize
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_StretchToVideoSize", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_StretchToVideoSize;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_StretchToVideoSize", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_StretchToVideoSize = value;
            }
        }

        /// <summary>
        /// Vertical counterpart of ImageOverlay_LeftLocation at 0x349, with the same unchecked
        /// pass-through.
        /// </summary>
        [DispId(0x34c), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_TopLocation
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_TopLocation", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_TopLocation;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_TopLocation", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_TopLocation = value;
            }
        }

        /// <summary>
        /// ImageOverlay_Transparent (0x34d), ImageOverlay_TransparentColorValue (0x34e) and
        /// ImageOverlay_UseTransparentColor (0x34f) are three separate members. Setting one never
        /// touches the others in this wrapper.
        /// </summary>
        [DispId(0x34d), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlay_Transparent
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Transparent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_Transparent;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Transparent", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_Transparent = value;
            }
        }

        /// <summary>
        /// Colour held as a single int, like ImageOverlay_ChromaKeyRGBColor, and forwarded without
        /// unpacking.
        /// </summary>
        [DispId(0x34e), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_TransparentColorValue
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_TransparentColorValue", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_TransparentColorValue;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_TransparentColorValue", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_TransparentColorValue = value;
            }
        }

        /// <summary>
        /// Boolean that sits next to ImageOverlay_TransparentColorValue. Callers set the colour and
        /// this flag in two separate calls.
        /// </summary>
        [DispId(0x34f), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlay_UseTransparentColor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_UseTransparentColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_UseTransparentColor;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_UseTransparentColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_UseTransparentColor = value;
            }
        }

        /// <summary>
        /// Last of the underscore-named overlay members at DispId 0x350. Like the others it is
        /// forwarded without reference to ImageOverlay_StretchToVideoSize.
        /// </summary>
        [DispId(0x350), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ImageOverlay_Width
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Width", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlay_Width;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlay_Width", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlay_Width = value;
            }
        }

        /// <summary>
        /// Follows at 0x351, right after the last underscore-named overlay member. It is written
        /// and read like any other bool here; the wrapper does not make the other overlay
        /// properties depend on it.
        /// </summary>
        [DispId(0x351), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ImageOverlayEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlayEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageOverlayEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageOverlayEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageOverlayEnabled = value;
            }
        }

        /// <summary>
        /// String property with no null or empty check in the wrapper; the caller's string,
        /// including null, is handed straight to ocx.
        /// </summary>
        [DispId(0x352), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string IPCameraURL
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IPCameraURL", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The getter returns the string object that ocx provides, with no trimming or
                // copying in the wrapper.
                return this.ocx.IPCameraURL;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("IPCameraURL", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.IPCameraURL = value;
            }
        }

        /// <summary>
        /// Attribute order is reversed compared with most neighbours, which has no effect: DispId
        /// 0x353 and Hidden serialization apply exactly as elsewhere.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x353)]
        public virtual Vidgrab_NET.TxJPEGPerformance JPEGPerformance
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGPerformance", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.JPEGPerformance;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGPerformance", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The Vidgrab_NET TxJPEGPerformance value is forwarded without mapping, as with
                // the other Vidgrab_NET-typed properties in the file.
                this.ocx.JPEGPerformance = value;
            }
        }

        /// <summary>
        /// Boolean forwarded as is. It is independent of JPEGQuality and JPEGPerformance on either
        /// side of it.
        /// </summary>
        [DispId(0x354), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool JPEGProgressiveDisplay
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGProgressiveDisplay", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.JPEGProgressiveDisplay;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGProgressiveDisplay", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.JPEGProgressiveDisplay = value;
            }
        }

        /// <summary>
        /// Integer setting forwarded without clamping, so out-of-range numbers reach ocx unchanged.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x355)]
        public virtual int JPEGQuality
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGQuality", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.JPEGQuality;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JPEGQuality", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.JPEGQuality = value;
            }
        }

        /// <summary>
        /// String forwarded both ways without inspection. Because of Hidden serialization, the
        /// designer does not write it into generated form code, so it is assigned in runtime code
        /// after ocx exists.
        /// </summary>
        [DispId(0x356), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string LicenseString
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LicenseString", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LicenseString;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LicenseString", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LicenseString = value;
            }
        }

        /// <summary>
        /// Boolean forwarded like the other flags; the wrapper does not link it to LogoLayout,
        /// which follows at 0x358.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x357)]
        public virtual bool LogoDisplayed
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogoDisplayed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LogoDisplayed;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogoDisplayed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LogoDisplayed = value;
            }
        }

        /// <summary>
        /// Uses the Vidgrab_NET type TxLogoLayout directly and passes values through with no
        /// mapping.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x358)]
        public virtual Vidgrab_NET.TxLogoLayout LogoLayout
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogoLayout", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LogoLayout;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogoLayout", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LogoLayout = value;
            }
        }

        /// <summary>
        /// MixAudioSamples_CurrentSourceLevel (0x359) and MixAudioSamples_ExternalSourceLevel
        /// (0x35a) are separate ints. Adjusting the balance between them takes two calls, and
        /// nothing here keeps them summing to any total.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x359)]
        public virtual int MixAudioSamples_CurrentSourceLevel
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MixAudioSamples_CurrentSourceLevel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MixAudioSamples_CurrentSourceLevel;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MixAudioSamples_CurrentSourceLevel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The level is forwarded unchanged; no range is enforced in the wrapper.
                this.ocx.MixAudioSamples_CurrentSourceLevel = value;
            }
        }

        /// <summary>
        /// Counterpart of MixAudioSamples_CurrentSourceLevel, with the same guarded, unchecked
        /// pass-through.
        /// </summary>
        [DispId(0x35a), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MixAudioSamples_ExternalSourceLevel
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MixAudioSamples_ExternalSourceLevel", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MixAudioSamples_ExternalSourceLevel;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MixAudioSamples_ExternalSourceLevel", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MixAudioSamples_ExternalSourceLevel = value;
            }
        }

        /// <summary>
        /// Last DispId in the run, 0x35b (859 decimal). Since 0x35b minus 0x337 is 0x24, or 36, the
        /// consecutive run holds 37 properties, one per id with no gaps.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x35b)]
        public virtual int Mixer_MosaicColumns
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Mixer_MosaicColumns", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Mixer_MosaicColumns;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Mixer_MosaicColumns", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // A zero or negative column count is not rejected here; the value reaches ocx
                // exactly as supplied.
                this.ocx.Mixer_MosaicColumns = value;
            }
        }
    }
}
