/*
 * Forwards a block of properties of the hosted ActiveX control to the COM interface held in the
 * ocx field, as one part of the partial AxHost wrapper class. Each getter or setter first checks
 * ocx and, when it is null, throws InvalidActiveXStateException naming the member and whether a
 * get or a set was attempted; otherwise it makes one direct call on ocx. Enabled is the one
 * exception: it falls back to the inherited Control state instead of throwing. Color converts
 * between OLE colours and System.Drawing.Color, and every other property passes its value through
 * unchanged.
 */
namespace AxVidgrab_NET
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;
    
    
    public partial class AxVideoGrabberNET : System.Windows.Forms.AxHost
    {
        
        /// <summary>
        /// Browsable(false) keeps the property out of the designer's property grid, and
        /// DesignerSerializationVisibility.Hidden stops the designer from writing its value into
        /// generated code, so it can only be used from code at run time. DispId binds it to
        /// dispatch member 668, and the following properties take the numbers in sequence up to
        /// 710.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(668)]
        [Browsable(false)]
        public virtual int RecordingWidth
        {
            // Getter only, so assigning RecordingWidth through this wrapper does not compile.
            get
            {
                // The null check runs before any COM call, so a read while ocx is null surfaces as
                // InvalidActiveXStateException rather than a NullReferenceException from inside
                // the wrapper.
                if ((ocx == null))
                {
                    // The exception carries the member name and PropertyGet, so its message tells
                    // which property failed and in which direction.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("RecordingWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // One call per read, with nothing cached in the wrapper, so every access is a
                // fresh round trip to the control and reflects its current state.
                return this.ocx.RecordingWidth;
            }
        }
        
        /// <summary>
        /// Same attribute set as the other run-time-only properties; the order of the attributes
        /// differs from one property to the next but has no effect.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(669)]
        public virtual int SendToDV_DeviceIndex
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendToDV_DeviceIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SendToDV_DeviceIndex;
            }
            // The setter repeats the getter's guard but reports PropertySet, so a failed
            // assignment is told apart from a failed read.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SendToDV_DeviceIndex", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The index is forwarded unchecked; any range check against the device list
                // happens, if at all, inside the control, not here.
                this.ocx.SendToDV_DeviceIndex = value;
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(670)]
        public virtual int SpeakerBalance
        {
            // Balance is read straight from the control as an int; the wrapper defines no neutral
            // value or range for it.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpeakerBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SpeakerBalance;
            }
            // Any int, negative ones included, is forwarded unchanged, since this setter applies
            // no clamping.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpeakerBalance", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SpeakerBalance = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(671)]
        [Browsable(false)]
        public virtual int SpeakerVolume
        {
            // Like SpeakerBalance, volume is an int read and written one call at a time, with no
            // validation in between.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpeakerVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SpeakerVolume;
            }
            // No range is enforced here, so out-of-range values reach the control as given and the
            // control decides what to do with them.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SpeakerVolume", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SpeakerVolume = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(672)]
        public virtual string StreamingURL
        {
            // Read-only string; null or empty results are returned as the control reports them and
            // are not replaced with a default.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("StreamingURL", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.StreamingURL;
            }
        }
        
        [DispId(673)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual string SystemTempPath
        {
            // Read-only string taken directly from the control, with no path normalisation or
            // existence check done here.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("SystemTempPath", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SystemTempPath;
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(674)]
        public virtual int TextOverlay_Font
        {
            // The font is exposed as an int rather than a System.Drawing.Font, so callers pass the
            // raw value the control understands and no conversion is made.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextOverlay_Font", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextOverlay_Font;
            }
            // Forwarded unchanged; nothing in this wrapper ties the font setting to
            // TextOverlay_Selector or requires one to be set before the other.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextOverlay_Font", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextOverlay_Font = value;
            }
        }
        
        [DispId(675)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual int TextOverlay_Selector
        {
            // A plain int passed to and from the control; the wrapper keeps no record of which
            // selector was last set.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextOverlay_Selector", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextOverlay_Selector;
            }
            // Any int is accepted and sent on; rejection of unknown selectors is left to the
            // control.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextOverlay_Selector", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextOverlay_Selector = value;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(676)]
        [Browsable(false)]
        public virtual int TVChannel
        {
            // Channel numbers pass through as ints in both directions; the wrapper does not relate
            // them to TVCountryCode.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVChannel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TVChannel;
            }
            // No range check, so a channel outside what the tuner supports still reaches the
            // control unchanged.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVChannel", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TVChannel = value;
            }
        }
        
        [Browsable(false)]
        [DispId(677)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TVCountryCode
        {
            // The country code is a raw int, read and written with one call each and no lookup or
            // translation here.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVCountryCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TVCountryCode;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVCountryCode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TVCountryCode = value;
            }
        }
        
        [Browsable(false)]
        [DispId(678)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTunerInputType TVTunerInputType
        {
            // The enum value comes back from the control as is; it is not checked against the
            // enum's defined members.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVTunerInputType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TVTunerInputType;
            }
            // A C# enum can hold an undefined numeric value, and such a value is forwarded to the
            // control unchanged, since there is no Enum.IsDefined check here.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TVTunerInputType", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TVTunerInputType = value;
            }
        }
        
        [Browsable(false)]
        [DispId(679)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTunerMode TunerMode
        {
            // Same pass-through pattern as TVTunerInputType, using the TxTunerMode enum type.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TunerMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TunerMode;
            }
            // The mode is forwarded without validation; any ordering between setting the mode and
            // setting a channel is not enforced by this wrapper.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TunerMode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TunerMode = value;
            }
        }
        
        [Browsable(false)]
        [DispId(680)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int UniqueID
        {
            // Read-only int taken from the control on each access, so callers that need a stable
            // value should read it once and keep it.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("UniqueID", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.UniqueID;
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(681)]
        public virtual bool VCRHorizontalLocking
        {
            // Boolean flag read directly from the control; no default is supplied when the control
            // is present.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VCRHorizontalLocking", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VCRHorizontalLocking;
            }
            // The flag is sent on unchanged, one COM call per assignment.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VCRHorizontalLocking", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.VCRHorizontalLocking = value;
            }
        }
        
        [DispId(682)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual string VideoCompressorName
        {
            // Read-only string for the current compressor; it is independent of the
            // VideoCompressors list read below and is not checked against it.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoCompressorName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCompressorName;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(683)]
        [Browsable(false)]
        public virtual string VideoCompressors
        {
            // The list arrives as one string and is returned without splitting or parsing; callers
            // interpret its layout themselves.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoCompressors", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCompressors;
            }
        }
        
        [DispId(684)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCompressorsCount
        {
            // Fetched by a separate call from VideoCompressors, so the two values are two COM
            // reads and this wrapper does nothing to keep them consistent with each other.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoCompressorsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoCompressorsCount;
            }
        }
        
        [DispId(685)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoFormats
        {
            // Returned as one unparsed string, the same pattern as the other list properties in
            // this block.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoFormats", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFormats;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(686)]
        public virtual int VideoFormatsCount
        {
            // Separate read from VideoFormats; reading the count and then the list takes two calls
            // to the control.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoFormatsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoFormatsCount;
            }
        }
        
        [DispId(687)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual string VideoInputs
        {
            // Unparsed string straight from the control, with no caching between reads.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoInputs", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoInputs;
            }
        }
        
        [DispId(688)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual int VideoInputsCount
        {
            // Count read independently of VideoInputs, using the same guard-then-call pattern.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoInputsCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoInputsCount;
            }
        }
        
        [DispId(689)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual string VideoDeviceName
        {
            // Read-only string for the current device; it is not cross-checked against
            // VideoDevices.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoDeviceName", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoDeviceName;
            }
        }
        
        [DispId(690)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoDevices
        {
            // Returned as one string without parsing, just like the other list-valued properties.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoDevices", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoDevices;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        [DispId(691)]
        public virtual string VideoDevicesId
        {
            // A second list, separate from VideoDevices; the wrapper neither pairs the two nor
            // checks that they line up.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoDevicesId", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoDevicesId;
            }
        }
        
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(692)]
        public virtual int VideoDevicesCount
        {
            // Read independently of VideoDevices and VideoDevicesId, so callers reading all three
            // make three separate COM calls.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoDevicesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoDevicesCount;
            }
        }
        
        [DispId(693)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual int VideoHeight
        {
            // Read-only int for the height; unlike the setters above, it cannot be changed through
            // this wrapper.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoHeight", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoHeight;
            }
        }
        
        [Browsable(false)]
        [DispId(694)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoHeight_PreferredAspectRatio
        {
            // A separate read-only int that sits beside VideoHeight; the wrapper makes no
            // calculation linking the two values.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoHeight_PreferredAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoHeight_PreferredAspectRatio;
            }
        }
        
        [DispId(695)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual int VideoWidth
        {
            // Read-only int for the width, fetched fresh on each access.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoWidth", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoWidth;
            }
        }
        
        [Browsable(false)]
        [DispId(696)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoWidth_PreferredAspectRatio
        {
            // Same pattern as VideoHeight_PreferredAspectRatio; any derivation of this value
            // happens inside the control, not here.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoWidth_PreferredAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoWidth_PreferredAspectRatio;
            }
        }
        
        [Browsable(false)]
        [DispId(697)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string VideoSizes
        {
            // One unparsed string from the control.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSizes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSizes;
            }
        }
        
        [DispId(698)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoSizesCount
        {
            // Count read by its own call, apart from VideoSizes.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSizesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSizesCount;
            }
        }
        
        [DispId(699)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [Browsable(false)]
        public virtual string VideoSources
        {
            // Unparsed string straight from the control.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSources", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSources;
            }
        }
        
        [DispId(700)]
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoSourcesCount
        {
            // Count read by its own call, apart from VideoSources.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSourcesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSourcesCount;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(701)]
        [Browsable(false)]
        public virtual string VideoSubtypes
        {
            // Unparsed string straight from the control.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSubtypes", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSubtypes;
            }
        }
        
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(702)]
        [Browsable(false)]
        public virtual int VideoSubtypesCount
        {
            // Count read by its own call, apart from VideoSubtypes.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("VideoSubtypesCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.VideoSubtypesCount;
            }
        }
        
        /// <summary>
        /// There is no Browsable(false) here, and Browsable defaults to true, so this property and
        /// every one after it appears in the designer's property grid; Hidden still keeps their
        /// values out of generated code.
        /// </summary>
        [DispId(703)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxAlignment Alignment
        {
            // The TxAlignment enum value passes straight through in both directions, with no
            // mapping to the host's Dock or Anchor.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Alignment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Alignment;
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Alignment", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Alignment = value;
            }
        }
        
        /// <summary>
        /// The negative DispId sets this property apart from the positive 668-710 sequence used by
        /// the control-specific members above.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-518)]
        public virtual string Caption
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Caption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Caption;
            }
            // The string is forwarded as given, null included; nothing here stops null from being
            // passed on to the control.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Caption", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Caption = value;
            }
        }
        
        /// <summary>
        /// ComAliasName("System.UInt32") records that the control's own type for this property is
        /// an unsigned OLE colour value, while callers work with System.Drawing.Color.
        /// </summary>
        [DispId(-501)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual System.Drawing.Color Color
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor translates the OLE value, which stores red in the low byte,
                // so 0x000000FF (255) becomes a Color with R=255, G=0 and B=0, and a value with
                // the system-colour flag in its high byte maps to the matching system colour.
                return System.Windows.Forms.AxHost.GetColorFromOleColor(this.ocx.Color);
            }
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Color", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse conversion is applied before the call, so Color.Red reaches the
                // control as 0x000000FF (255); the control never receives a System.Drawing.Color.
                this.ocx.Color = System.Windows.Forms.AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Browsable(true) is set explicitly on this override of the inherited Control.Enabled, so
        /// it stays visible in the grid.
        /// </summary>
        [Browsable(true)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(-514)]
        public override bool Enabled
        {
            get
            {
                // Reading Enabled never throws for a missing control: the control's own flag is
                // used only when ocx exists and PropsValid() reports valid properties, and
                // otherwise the inherited value is used.
                if (((ocx != null) 
                            && this.PropsValid()))
                {
                    return ocx.Enabled;
                }
                // Fallback path, for example while ocx is null, returning the state held by the
                // host Control.
                return base.Enabled;
            }
            set
            {
                // base.Enabled is set first, so the host window's state changes even while ocx is
                // null, and an assignment made in that state does not throw.
                base.Enabled = value;
				// The control is told about the change only when it exists; until then the value
				// lives in the base class alone.
				if (ocx != null)
				{
                    ocx.Enabled = value;
				}
		    }
        }
        
        [DispId(704)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool FullRepaint
        {
            // Boolean read directly from the control, with no fallback when ocx is null, unlike
            // Enabled.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FullRepaint", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FullRepaint;
            }
            // Forwarded unchanged, with one COM call per assignment and no repaint triggered by
            // the wrapper.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FullRepaint", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FullRepaint = value;
            }
        }
        
        [DispId(705)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ParentColor
        {
            // Read from the control; the wrapper does not compare it with the host's Parent or its
            // BackColor.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParentColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ParentColor;
            }
            // Setting this flag does not touch the Color property in this wrapper; any interaction
            // between the two is inside the control.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("ParentColor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ParentColor = value;
            }
        }
        
        /// <summary>
        /// Exposed as CtlVisible because the inherited Control already has a Visible member; this
        /// property reads and writes the control's own Visible flag, which is separate from the
        /// host window's visibility.
        /// </summary>
        [DispId(706)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CtlVisible
        {
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Visible;
            }
            // Setting CtlVisible does not change the host's Visible, so the two can differ, for
            // example a shown host window with a hidden inner control.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("CtlVisible", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Visible = value;
            }
        }
        
        [DispId(707)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AdjustOverlayAspectRatio
        {
            // Boolean pass-through; the wrapper performs no aspect-ratio arithmetic of its own.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustOverlayAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AdjustOverlayAspectRatio;
            }
            // Forwarded unchanged; it does not change the VideoWidth_PreferredAspectRatio or
            // VideoHeight_PreferredAspectRatio properties of this wrapper.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustOverlayAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AdjustOverlayAspectRatio = value;
            }
        }
        
        [DispId(708)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AdjustPixelAspectRatio
        {
            // Boolean read straight from the control, apart from AdjustOverlayAspectRatio, with no
            // link between the two flags in this wrapper.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustPixelAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AdjustPixelAspectRatio;
            }
            // Forwarded unchanged, one COM call per assignment.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AdjustPixelAspectRatio", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AdjustPixelAspectRatio = value;
            }
        }
        
        [DispId(709)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxAero Aero
        {
            // The TxAero enum value is returned as the control reports it, without checking it
            // against the defined members.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Aero", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Aero;
            }
            // Undefined numeric enum values are forwarded as is, the same as for the tuner enums
            // above.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("Aero", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Aero = value;
            }
        }
        
        [DispId(710)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AnalogVideoStandard
        {
            // The standard is a raw int rather than an enum, so no named values constrain what can
            // be passed.
            get
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AnalogVideoStandard", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AnalogVideoStandard;
            }
            // Any int is sent on unchanged; whether the control accepts it, or how the setting
            // interacts with TVCountryCode or TVChannel, is decided by the control, not this
            // wrapper.
            set
            {
                if ((ocx == null))
                {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("AnalogVideoStandard", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AnalogVideoStandard = value;
            }
        }
    }
}
