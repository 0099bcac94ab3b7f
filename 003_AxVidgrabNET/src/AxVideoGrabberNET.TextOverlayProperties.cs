/*
 * Exposes a block of the hosted ActiveX capture control's settings as .NET properties on the
 * AxHost wrapper, and each one forwards its get and set to the ocx interface reference held by the
 * class. Every accessor first checks that ocx is non-null. If it is null, the accessor throws
 * AxHost.InvalidActiveXStateException, tagged with the property name and whether a get or a set
 * was attempted, so no setting can be read or written without a control behind it. Values pass
 * through untouched, except for the three Color properties, which are translated to and from OLE
 * colors with AxHost helpers. The DispId attributes climb by one in declaration order, and every
 * property is hidden from designer serialization, so none of these values is written into
 * generated form code.
 */
using System;
using System.Runtime.InteropServices;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Vidgrab_NET;

namespace AxVidgrab_NET
{
    public partial class AxVideoGrabberNET : AxHost
    {
        /// <summary>
        /// DispId 933 is the dispatch member number this property is published under. The ids in
        /// this group rise by one per property, from 933 here to 969 at VideoCompression_Quality.
        /// Hidden serialization keeps the designer from persisting the value, so any setting has to
        /// be applied in code at run time.
        /// </summary>
        [DispId(933)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ScreenRecordingMonitor
        {
            get
            {
                // The check reads ocx afresh on every call and nothing is cached, so the same
                // property can succeed on one call and throw on a later one if ocx has become null
                // in between.
                if (ocx == null)
                {
                    // Passing the property name and PropertyGet makes the error say which member
                    // was read with no control behind it, instead of surfacing as a
                    // NullReferenceException from the next line.
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingMonitor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The int is returned exactly as the control reports it; no range check or mapping
                // is applied here.
                return ocx.ScreenRecordingMonitor;
            }
            set
            {
                // The setter repeats the null check on its own and must keep it ahead of the
                // assignment; moving the forward above it would replace the descriptive exception
                // with a NullReferenceException.
                if (ocx == null)
                {
                    // PropertySet here, against PropertyGet in the getter, lets a handler catching
                    // InvalidActiveXStateException tell a failed assignment apart from a failed
                    // read of the same property.
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingMonitor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The wrapper keeps no copy of the assigned value, so the next get asks the
                // control again and returns whatever it then reports.
                ocx.ScreenRecordingMonitor = value;
            }
        }

        /// <summary>
        /// Like every property in this group it is virtual, so a subclass can override it, for
        /// instance to observe assignments, and still reach the control through base.
        /// </summary>
        [DispId(934)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ScreenRecordingNonVisibleWindows
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingNonVisibleWindows", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // No default is supplied when ocx is missing: the getter throws rather than
                // returning false, so a caller cannot mistake an absent control for a setting that
                // is off.
                return ocx.ScreenRecordingNonVisibleWindows;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingNonVisibleWindows", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // Assignment is a single forwarding call, and whatever the control does with the
                // value happens inside the control, not in this wrapper.
                ocx.ScreenRecordingNonVisibleWindows = value;
            }
        }

        /// <summary>
        /// Each getter and setter here differs only in the member it forwards to and the name in
        /// its exception, so a change to the null-check pattern has to be repeated in every
        /// accessor of the group to keep them uniform.
        /// </summary>
        [DispId(935)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ScreenRecordingThroughClipboard
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingThroughClipboard", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScreenRecordingThroughClipboard;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingThroughClipboard", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScreenRecordingThroughClipboard = value;
            }
        }

        /// <summary>
        /// The property name in each throw is a plain string literal that nothing checks at compile
        /// time, so it has to be kept in step with the property it sits in; it is the only thing
        /// telling the caller which member failed.
        /// </summary>
        [DispId(936)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ScreenRecordingWithCursor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingWithCursor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ScreenRecordingWithCursor;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScreenRecordingWithCursor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ScreenRecordingWithCursor = value;
            }
        }

        /// <summary>
        /// ShapeOverlayEnabled is a plain switch at this level; the wrapper does not relate it to
        /// any other property, so any dependency between settings lies with the control.
        /// </summary>
        [DispId(937)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShapeOverlayEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShapeOverlayEnabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ShapeOverlayEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShapeOverlayEnabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ShapeOverlayEnabled = value;
            }
        }

        [DispId(938)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SpeakerControl
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SpeakerControl", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SpeakerControl;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SpeakerControl", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SpeakerControl = value;
            }
        }

        /// <summary>
        /// StoragePath is handed over as a string reference with no trimming, validation or check
        /// on the value itself; only ocx is checked.
        /// </summary>
        [DispId(939)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string StoragePath
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StoragePath", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.StoragePath;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StoragePath", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.StoragePath = value;
            }
        }

        [DispId(940)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool StoreDeviceSettingsInRegistry
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StoreDeviceSettingsInRegistry", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.StoreDeviceSettingsInRegistry;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("StoreDeviceSettingsInRegistry", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.StoreDeviceSettingsInRegistry = value;
            }
        }

        /// <summary>
        /// The enum type comes from the Vidgrab_NET namespace and passes through without
        /// conversion. Because C# allows any integer to be cast to an enum, a value outside its
        /// declared members would also reach the control unchanged.
        /// </summary>
        [DispId(941)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxSynchronizationRole SynchronizationRole
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SynchronizationRole", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SynchronizationRole;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SynchronizationRole", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SynchronizationRole = value;
            }
        }

        /// <summary>
        /// Synchronized, SyncCommands and SynchronizationRole are independent properties here:
        /// setting one never touches the others, so their combined effect depends only on the
        /// control.
        /// </summary>
        [DispId(942)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Synchronized
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Synchronized", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Synchronized;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Synchronized", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Synchronized = value;
            }
        }

        [DispId(943)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SyncCommands
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SyncCommands", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SyncCommands;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SyncCommands", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SyncCommands = value;
            }
        }

        /// <summary>
        /// SyncPreview uses another Vidgrab_NET enum and follows the same pass-through rule as
        /// SynchronizationRole, with no conversion or range check in the wrapper.
        /// </summary>
        [DispId(944)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxSyncPreview SyncPreview
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SyncPreview", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.SyncPreview;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SyncPreview", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.SyncPreview = value;
            }
        }

        /// <summary>
        /// This property begins the TextOverlay_ run that ends at TextOverlay_Transparent. Each
        /// member is forwarded on its own, so configuring an overlay takes one call to ocx per
        /// property assigned.
        /// </summary>
        [DispId(945)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TextOverlay_Enabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Enabled", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Enabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Enabled", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Enabled = value;
            }
        }

        /// <summary>
        /// Left, Top and Right are separate ints that the wrapper never compares. For example, Left
        /// = 500 with Right = 100 reaches the control exactly as given.
        /// </summary>
        [DispId(946)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TextOverlay_Left
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Left", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Left;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Left", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Left = value;
            }
        }

        [DispId(947)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TextOverlay_Top
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Top", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Top;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Top", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Top = value;
            }
        }

        [DispId(948)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TextOverlay_Right
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Right", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Right;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Right", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Right = value;
            }
        }

        /// <summary>
        /// Scrolling and ScrollingSpeed are forwarded separately; assigning a speed does not switch
        /// scrolling on through this wrapper.
        /// </summary>
        [DispId(949)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TextOverlay_Scrolling
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Scrolling", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Scrolling;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Scrolling", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Scrolling = value;
            }
        }

        /// <summary>
        /// The speed is forwarded as a raw int; zero and negative values are not filtered here.
        /// </summary>
        [DispId(950)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TextOverlay_ScrollingSpeed
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ScrollingSpeed", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_ScrollingSpeed;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ScrollingSpeed", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_ScrollingSpeed = value;
            }
        }

        [DispId(951)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TextOverlay_Shadow
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Shadow", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Shadow;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Shadow", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Shadow = value;
            }
        }

        /// <summary>
        /// ComAliasName("System.UInt32") records that the COM side holds this color as a 32-bit
        /// unsigned OLE color, while .NET callers see a System.Drawing.Color; the two accessors
        /// convert between the forms.
        /// </summary>
        [DispId(952)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual Color TextOverlay_ShadowColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ShadowColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor turns the OLE value into a Color, with red in the low byte.
                // A stored 0x000000FF comes back as opaque red.
                return AxHost.GetColorFromOleColor(ocx.TextOverlay_ShadowColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ShadowColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor packs red into the low byte, green next and blue above
                // that, and drops alpha. Color.FromArgb(128, 0, 0, 255) is stored as 0x00FF0000,
                // so reading it back yields opaque blue, not the half-transparent color that was
                // assigned.
                ocx.TextOverlay_ShadowColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// Unlike the color properties around it, this is an enum and needs no conversion; the
        /// Vidgrab_NET value goes through as is.
        /// </summary>
        [DispId(953)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxCardinalDirection TextOverlay_ShadowDirection
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ShadowDirection", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_ShadowDirection;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_ShadowDirection", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_ShadowDirection = value;
            }
        }

        /// <summary>
        /// The attributes here are in a different order from TextOverlay_ShadowColor's, which has
        /// no effect, because C# attaches the same set whatever the order.
        /// </summary>
        [DispId(954)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color TextOverlay_BkColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_BkColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // The conversion is the same as for the shadow color. The getter can never return
                // a partly transparent Color, because the stored value has no alpha byte to carry
                // one.
                return AxHost.GetColorFromOleColor(ocx.TextOverlay_BkColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_BkColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_BkColor = AxHost.GetOleColorFromColor(value);
            }
        }

        [DispId(955)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxTextOverlayAlign TextOverlay_Align
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Align", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Align;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Align", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Align = value;
            }
        }

        [DispId(956)]
        [ComAliasName("System.UInt32")]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Color TextOverlay_FontColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_FontColor", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return AxHost.GetColorFromOleColor(ocx.TextOverlay_FontColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_FontColor", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // With the same packing, Color.Red is stored as 255 (0x000000FF) and Color.White
                // as 0x00FFFFFF, that is 16777215.
                ocx.TextOverlay_FontColor = AxHost.GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The overlay text is forwarded as is; the wrapper applies no length limit, trimming or
        /// encoding step.
        /// </summary>
        [DispId(957)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string TextOverlay_String
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_String", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_String;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_String", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_String = value;
            }
        }

        [DispId(958)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TextOverlay_Transparent
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Transparent", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TextOverlay_Transparent;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TextOverlay_Transparent", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TextOverlay_Transparent = value;
            }
        }

        [DispId(959)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string ThirdPartyDeinterlacer
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ThirdPartyDeinterlacer", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ThirdPartyDeinterlacer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ThirdPartyDeinterlacer", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.ThirdPartyDeinterlacer = value;
            }
        }

        /// <summary>
        /// Assigning the same value twice still makes two calls to ocx, because the wrapper does
        /// not compare against the current value before forwarding.
        /// </summary>
        [DispId(960)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TranslateMouseCoordinates
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateMouseCoordinates", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TranslateMouseCoordinates;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TranslateMouseCoordinates", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TranslateMouseCoordinates = value;
            }
        }

        [DispId(961)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool TVUseFrequencyOverrides
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TVUseFrequencyOverrides", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TVUseFrequencyOverrides;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TVUseFrequencyOverrides", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TVUseFrequencyOverrides = value;
            }
        }

        /// <summary>
        /// No unit conversion happens here; whatever int the caller assigns is the number the
        /// control receives.
        /// </summary>
        [DispId(962)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int TunerFrequency
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TunerFrequency", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.TunerFrequency;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("TunerFrequency", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.TunerFrequency = value;
            }
        }

        [DispId(963)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool UseClock
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseClock", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.UseClock;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("UseClock", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.UseClock = value;
            }
        }

        /// <summary>
        /// Version has a setter like the rest of the group. The wrapper forwards the string and
        /// leaves accepting or rejecting it to the control.
        /// </summary>
        [DispId(964)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string Version
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Version;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Version", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.Version = value;
            }
        }

        /// <summary>
        /// The int is forwarded directly and not checked against anything in the wrapper; a value
        /// the control cannot use is reported, if at all, by the control.
        /// </summary>
        [DispId(965)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoDevice
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoDevice", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoDevice;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoDevice", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoDevice = value;
            }
        }

        /// <summary>
        /// The four VideoCompression_ properties that close this group are forwarded one by one,
        /// with nothing here that relates them to each other.
        /// </summary>
        [DispId(966)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCompression_DataRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_DataRate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoCompression_DataRate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_DataRate", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoCompression_DataRate = value;
            }
        }

        [DispId(967)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCompression_KeyFrameRate
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_KeyFrameRate", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoCompression_KeyFrameRate;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_KeyFrameRate", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoCompression_KeyFrameRate = value;
            }
        }

        /// <summary>
        /// KeyFrameRate and PFramesPerKeyFrame are independent ints at this level; assigning one
        /// never recomputes the other, so keeping them consistent is left to the caller or the
        /// control.
        /// </summary>
        [DispId(968)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int VideoCompression_PFramesPerKeyFrame
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_PFramesPerKeyFrame", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoCompression_PFramesPerKeyFrame;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_PFramesPerKeyFrame", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoCompression_PFramesPerKeyFrame = value;
            }
        }

        /// <summary>
        /// VideoCompression_Quality is the only double in this group, and its values pass through
        /// unchanged, with no clamping to a range and no rounding.
        /// </summary>
        [DispId(969)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double VideoCompression_Quality
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_Quality", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.VideoCompression_Quality;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("VideoCompression_Quality", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.VideoCompression_Quality = value;
            }
        }
    }
}
