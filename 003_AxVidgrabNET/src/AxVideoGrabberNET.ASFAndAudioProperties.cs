/*
 * Exposes thirty-seven settings of the hosted ActiveX object as .NET properties on
 * AxVideoGrabberNET, an AxHost-derived partial class. Every getter and setter follows the same
 * path: check the ocx field, throw InvalidActiveXStateException naming the property and the access
 * kind if it is null, and otherwise read or assign the same-named member of ocx directly. The
 * wrapper holds no state of its own, so each access is a live call into ocx, and nothing is
 * validated, converted or cached here. Callers can only use these properties once ocx has been
 * assigned elsewhere in the class; before that, even a read throws. Designer serialization is
 * switched off for all of them, and all are virtual.
 */
namespace AxVidgrab_NET
{
    using System.ComponentModel;
    using System.Drawing.Design;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    public partial class AxVideoGrabberNET : AxHost
    {
        /// <summary>
        /// Every property below follows this accessor pattern. The getter and setter each guard on
        /// ocx separately, so a failed read reports PropertyGet and a failed write reports
        /// PropertySet. The value, typed as Vidgrab_NET.TxApplicationPriority on both sides, passes
        /// straight through with no conversion.
        /// </summary>
        [DispId(0x2c7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxApplicationPriority ApplicationPriority
        {
            get
            {
                // A null ocx means there is no object to forward to. Throwing here, before the
                // member access runs, turns what would otherwise be a NullReferenceException into
                // a Windows Forms exception that names this property and the kind of access.
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ApplicationPriority", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ApplicationPriority;
            }
            set
            {
                if (this.ocx == null)
                {
                    // The setter repeats the check instead of sharing it with the getter because
                    // its exception must carry PropertySet. When copying this block for a new
                    // property, change both the name string and the access kind in each accessor.
                    throw new InvalidActiveXStateException("ApplicationPriority", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ApplicationPriority = value;
            }
        }

        /// <summary>
        /// DesignerSerializationVisibility.Hidden stops the Windows Forms code serializer from
        /// writing this value into designer code. Designer code therefore never reads or assigns it
        /// while ocx may still be null, which would make these accessors throw.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2c8)]
        public virtual int ASFAudioBitRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFAudioBitRate", ActiveXInvokeKind.PropertyGet);
                }
                // The int is returned exactly as ocx reports it. The wrapper applies no range,
                // unit or sign check in either direction.
                return this.ocx.ASFAudioBitRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFAudioBitRate", ActiveXInvokeKind.PropertySet);
                }
                // Zero or negative values reach ocx as given, so any rejection or clamping has to
                // come from ocx itself.
                this.ocx.ASFAudioBitRate = value;
            }
        }

        /// <summary>
        /// Some properties list DispId first in the attribute list and others list it second. The
        /// order of attributes in a list has no effect in C#, so this difference changes nothing.
        /// </summary>
        [DispId(0x2c9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ASFAudioChannels
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFAudioChannels", ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached on the wrapper side. A get right after a set asks ocx again
                // and returns whatever ocx reports, not a stored copy of the value that was
                // assigned.
                return this.ocx.ASFAudioChannels;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFAudioChannels", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFAudioChannels = value;
            }
        }

        /// <summary>
        /// The DispId values in this slice run consecutively from 0x2c7 to 0x2eb, one per property,
        /// in the same order as the declarations. Each id is used only once here.
        /// </summary>
        [DispId(0x2ca), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ASFBufferWindow
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFBufferWindow", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFBufferWindow;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFBufferWindow", ActiveXInvokeKind.PropertySet);
                }
                // No try/catch surrounds the assignment, so any exception raised by ocx during the
                // write propagates unchanged to the caller.
                this.ocx.ASFBufferWindow = value;
            }
        }

        /// <summary>
        /// The same type is used on both sides, Vidgrab_NET.TxASFDeinterlaceMode, so the wrapper
        /// performs no cast or mapping. The getter returns the ocx member's value as it is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2cb)]
        public virtual Vidgrab_NET.TxASFDeinterlaceMode ASFDeinterlaceMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFDeinterlaceMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFDeinterlaceMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFDeinterlaceMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFDeinterlaceMode = value;
            }
        }

        /// <summary>
        /// The bool passes straight through in both directions. The wrapper attaches no extra
        /// behaviour to true or false and does not compare the new value with the current one
        /// before assigning it.
        /// </summary>
        [DispId(0x2cc), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ASFFixedFrameRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFFixedFrameRate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFFixedFrameRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFFixedFrameRate", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFFixedFrameRate = value;
            }
        }

        /// <summary>
        /// For this string property, the wrapper does not filter null or empty strings. They are
        /// assigned to ocx unchanged, and the getter returns whatever string ocx hands back, with
        /// no substitution or trimming.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2cd)]
        public virtual string ASFMediaServerPublishingPoint
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerPublishingPoint", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFMediaServerPublishingPoint;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerPublishingPoint", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFMediaServerPublishingPoint = value;
            }
        }

        /// <summary>
        /// This uses the same string forwarding as ASFMediaServerPublishingPoint. The two are
        /// separate members of ocx, and the wrapper neither compares them nor sets one from the
        /// other.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2ce)]
        public virtual string ASFMediaServerTemplatePublishingPoint
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerTemplatePublishingPoint", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFMediaServerTemplatePublishingPoint;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerTemplatePublishingPoint", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFMediaServerTemplatePublishingPoint = value;
            }
        }

        /// <summary>
        /// The exception's first argument is a string literal that spells out the full property
        /// name. If the property is renamed and this string is left as it is, the exception
        /// messages will keep showing the old name.
        /// </summary>
        [DispId(0x2cf), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ASFMediaServerRemovePublishingPointAfterDisconnect
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerRemovePublishingPointAfterDisconnect", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFMediaServerRemovePublishingPointAfterDisconnect;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFMediaServerRemovePublishingPointAfterDisconnect", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFMediaServerRemovePublishingPointAfterDisconnect = value;
            }
        }

        /// <summary>
        /// Any int is accepted here and forwarded without bounds checks. For example, assigning 0
        /// or -1 reaches ocx exactly as written.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d0)]
        public virtual int ASFNetworkPort
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFNetworkPort", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFNetworkPort;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFNetworkPort", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFNetworkPort = value;
            }
        }

        /// <summary>
        /// Reading needs ocx just as writing does. A get throws InvalidActiveXStateException while
        /// ocx is null, because the wrapper has no default value to fall back on.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d1)]
        public virtual int ASFNetworkMaxUsers
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFNetworkMaxUsers", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFNetworkMaxUsers;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFNetworkMaxUsers", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFNetworkMaxUsers = value;
            }
        }

        /// <summary>
        /// ASFProfile is an int, ASFProfileFromCustomFile is a string, and ASFProfileVersion uses
        /// its own Vidgrab_NET type. The wrapper forwards each one on its own and never derives one
        /// from another.
        /// </summary>
        [DispId(0x2d2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ASFProfile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfile", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFProfile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfile", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFProfile = value;
            }
        }

        /// <summary>
        /// The string goes to ocx as given. The wrapper does not open, check, resolve or normalise
        /// any path held in it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d3)]
        public virtual string ASFProfileFromCustomFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfileFromCustomFile", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFProfileFromCustomFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfileFromCustomFile", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFProfileFromCustomFile = value;
            }
        }

        /// <summary>
        /// The value is forwarded without conversion. The order in which this and the other
        /// ASFProfile properties are set is left entirely to the caller, since the wrapper enforces
        /// none.
        /// </summary>
        [DispId(0x2d4), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxASFProfileVersion ASFProfileVersion
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfileVersion", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFProfileVersion;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFProfileVersion", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFProfileVersion = value;
            }
        }

        /// <summary>
        /// The int is forwarded in both directions with no scaling, so the number ocx receives is
        /// exactly the number the caller wrote.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d5)]
        public virtual int ASFVideoBitRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoBitRate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoBitRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoBitRate", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoBitRate = value;
            }
        }

        /// <summary>
        /// The double passes through unchanged, so a fractional value such as 29.97 reaches ocx
        /// without rounding. NaN and infinity are not filtered either.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d6)]
        public virtual double ASFVideoFrameRate
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoFrameRate", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoFrameRate;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoFrameRate", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoFrameRate = value;
            }
        }

        /// <summary>
        /// ASFVideoHeight and ASFVideoWidth are independent properties. Setting one does not touch
        /// the other in this wrapper, so any pairing between them is left to ocx and the caller.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d7)]
        public virtual int ASFVideoHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoHeight", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoHeight", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoHeight = value;
            }
        }

        /// <summary>
        /// Like the other int properties, the value is neither clamped nor validated before it is
        /// assigned to ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d8)]
        public virtual int ASFVideoMaxKeyFrameSpacing
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoMaxKeyFrameSpacing", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoMaxKeyFrameSpacing;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoMaxKeyFrameSpacing", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoMaxKeyFrameSpacing = value;
            }
        }

        /// <summary>
        /// The int is forwarded unchanged. The wrapper defines no valid range, so out-of-range
        /// values are only rejected if ocx rejects them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2d9)]
        public virtual int ASFVideoQuality
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoQuality", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoQuality;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoQuality", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoQuality = value;
            }
        }

        /// <summary>
        /// Width is set on its own here. For example, assigning 640 to ASFVideoWidth leaves
        /// ASFVideoHeight as ocx currently reports it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2da)]
        public virtual int ASFVideoWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoWidth", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ASFVideoWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("ASFVideoWidth", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ASFVideoWidth = value;
            }
        }

        /// <summary>
        /// The double is forwarded with no rounding or clamping, and the getter returns the ocx
        /// value as it is.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2db)]
        public virtual double AspectRatioToUse
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AspectRatioToUse", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AspectRatioToUse;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AspectRatioToUse", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AspectRatioToUse = value;
            }
        }

        /// <summary>
        /// The bool is forwarded in both directions. The wrapper does not check the ocx state
        /// before a write beyond confirming that ocx is not null.
        /// </summary>
        [DispId(0x2dc), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AssociateAudioAndVideoDevices
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AssociateAudioAndVideoDevices", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AssociateAudioAndVideoDevices;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AssociateAudioAndVideoDevices", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AssociateAudioAndVideoDevices = value;
            }
        }

        /// <summary>
        /// Like every property in this slice, this one has both a getter and a setter. The wrapper
        /// does not make any of them read-only, so whether a write has any effect depends only on
        /// ocx.
        /// </summary>
        [DispId(0x2dd), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AVIDurationUpdated
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIDurationUpdated", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AVIDurationUpdated;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIDurationUpdated", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AVIDurationUpdated = value;
            }
        }

        /// <summary>
        /// The value is typed as Vidgrab_NET.TxAudioChannelRenderMode on both sides and passes
        /// through with no cast.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2de)]
        public virtual Vidgrab_NET.TxAudioChannelRenderMode AudioChannelRenderMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioChannelRenderMode", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioChannelRenderMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioChannelRenderMode", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioChannelRenderMode = value;
            }
        }

        /// <summary>
        /// The int goes straight to ocx. The wrapper does not check it against any list of
        /// compressors.
        /// </summary>
        [DispId(0x2df), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioCompressor
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioCompressor", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioCompressor;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioCompressor", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioCompressor = value;
            }
        }

        /// <summary>
        /// The int goes straight to ocx. Nothing in the wrapper checks that the number refers to an
        /// existing entry.
        /// </summary>
        [DispId(0x2e0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioDevice
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioDevice", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioDevice;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioDevice", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioDevice = value;
            }
        }

        /// <summary>
        /// The bool is forwarded as is. Reading it throws in the same way as writing it does while
        /// ocx is null.
        /// </summary>
        [DispId(0x2e1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AudioDeviceRendering
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioDeviceRendering", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioDeviceRendering;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioDeviceRendering", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioDeviceRendering = value;
            }
        }

        /// <summary>
        /// The value keeps the Vidgrab_NET.TxAudioFormat type end to end. No conversion or default
        /// is applied in the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2e2)]
        public virtual Vidgrab_NET.TxAudioFormat AudioFormat
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioFormat", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioFormat;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioFormat", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioFormat = value;
            }
        }

        /// <summary>
        /// The int is forwarded without bounds checks in either direction.
        /// </summary>
        [DispId(0x2e3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioInput
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioInput", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioInput;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioInput", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioInput = value;
            }
        }

        /// <summary>
        /// This DispId is written in decimal, unlike its neighbours. 740 equals 0x2e4, the id
        /// between AudioInput's 0x2e3 and AudioRecording's 0x2e5, so the sequence has no gap.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(740)]
        public virtual bool AudioPeakEvent
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioPeakEvent", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioPeakEvent;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioPeakEvent", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioPeakEvent = value;
            }
        }

        /// <summary>
        /// The bool is forwarded. Like the other setters, this one returns once the ocx assignment
        /// completes and adds no waiting or confirmation of its own.
        /// </summary>
        [DispId(0x2e5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AudioRecording
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioRecording", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioRecording;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioRecording", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioRecording = value;
            }
        }

        /// <summary>
        /// The int is passed through unchanged. It is a separate member from AudioDevice, and the
        /// wrapper does not relate the two.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2e6)]
        public virtual int AudioRenderer
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioRenderer", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioRenderer;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioRenderer", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioRenderer = value;
            }
        }

        /// <summary>
        /// The int is forwarded as is, with no lower or upper bound applied in the wrapper.
        /// </summary>
        [DispId(0x2e7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AudioStreamNumber
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioStreamNumber", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioStreamNumber;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioStreamNumber", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioStreamNumber = value;
            }
        }

        /// <summary>
        /// AudioSyncAdjustmentEnabled (bool) and AudioSyncAdjustment (int) are forwarded
        /// separately. The wrapper does not check one before setting the other, so the call order
        /// between them is decided only by the caller.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2e8)]
        public virtual bool AudioSyncAdjustmentEnabled
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSyncAdjustmentEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioSyncAdjustmentEnabled;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSyncAdjustmentEnabled", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioSyncAdjustmentEnabled = value;
            }
        }

        /// <summary>
        /// The int is passed through unchanged. Negative values are not rejected in the wrapper.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2e9)]
        public virtual int AudioSyncAdjustment
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSyncAdjustment", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioSyncAdjustment;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSyncAdjustment", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioSyncAdjustment = value;
            }
        }

        /// <summary>
        /// The value is typed as Vidgrab_NET.TxAudioSource on both sides and forwarded with no
        /// mapping.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2ea)]
        public virtual Vidgrab_NET.TxAudioSource AudioSource
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSource", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AudioSource;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AudioSource", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AudioSource = value;
            }
        }

        /// <summary>
        /// This is the last property of the slice, with id 0x2eb. Like the rest, it is virtual, so
        /// an override that does not call the base accessor also skips the ocx null check and its
        /// named exception.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0x2eb)]
        public virtual bool AutoConnectRelatedPins
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoConnectRelatedPins", ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AutoConnectRelatedPins;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoConnectRelatedPins", ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AutoConnectRelatedPins = value;
            }
        }
    }
}
