/*
 * Exposes settings of a hosted ActiveX control as ordinary .NET properties on an AxHost-derived
 * wrapper, with the file split across partial class parts. Each getter and setter here first
 * checks the ocx field and raises InvalidActiveXStateException, tagged with the property's name
 * and with PropertyGet or PropertySet, before it touches the same-named member on ocx. Values pass
 * through unchanged, including the Vidgrab_NET enum types, except for BackgroundColor and
 * ColorKey, which convert between System.Drawing.Color and an OLE color with AxHost's helpers. The
 * wrapper keeps no copy of any value, so each read and write goes to ocx and works only while ocx
 * is non-null.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace AxVidgrab_NET
{
    public partial class AxVideoGrabberNET : AxHost
    {
        /// <summary>
        /// Hidden tells the Windows Forms designer not to write this property into generated
        /// initialization code, so a value set in code is not saved with the form. The DispId
        /// values in this part run without gaps from 0x2ec to 0x311, one per property, in the order
        /// the properties appear.
        /// </summary>
        [DispId(0x2ec)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxAutoFileName AutoFileName
        {
            // Nothing is cached in the wrapper, so each get reads the current value from ocx.
            get
            {
                // Checking ocx before the dereference turns a missing control into an
                // InvalidActiveXStateException that names this property, rather than a
                // NullReferenceException with no member name.
                if (ocx == null)
                {
                    // The literal "AutoFileName" is what the exception reports, so renaming the
                    // property without changing the literal would make the error name the wrong
                    // member.
                    throw new InvalidActiveXStateException("AutoFileName", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoFileName;
            }
            // The setter mirrors the getter but passes PropertySet, so a caller can tell from the
            // exception whether a read or a write failed.
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFileName", ActiveXInvokeKind.PropertySet);
                }
                // The enum value goes to ocx as given; the wrapper does not check that it is a
                // defined member of TxAutoFileName.
                ocx.AutoFileName = value;
            }
        }

        /// <summary>
        /// A string property that is forwarded like the others, with no conversion between the
        /// wrapper and ocx.
        /// </summary>
        [DispId(0x2ed)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AutoFileNameDateTimeFormat
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFileNameDateTimeFormat", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoFileNameDateTimeFormat;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFileNameDateTimeFormat", ActiveXInvokeKind.PropertySet);
                }
                // The string, null or empty included, reaches ocx untouched, because the wrapper
                // does no validation of its own.
                ocx.AutoFileNameDateTimeFormat = value;
            }
        }

        /// <summary>
        /// 750 in decimal is 0x2ee, which keeps the ids sequential between
        /// AutoFileNameDateTimeFormat at 0x2ed and AutoFilePrefix at 0x2ef.
        /// </summary>
        [DispId(750)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int AutoFileNameMinDigits
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFileNameMinDigits", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoFileNameMinDigits;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFileNameMinDigits", ActiveXInvokeKind.PropertySet);
                }
                // Negative or zero values are not rejected here; whatever int the caller supplies
                // is written to ocx.
                ocx.AutoFileNameMinDigits = value;
            }
        }

        /// <summary>
        /// A string forwarded in both directions, guarded by the same null check on ocx.
        /// </summary>
        [DispId(0x2ef)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AutoFilePrefix
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFilePrefix", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoFilePrefix;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoFilePrefix", ActiveXInvokeKind.PropertySet);
                }
                // As with the other strings, the prefix is stored by ocx exactly as passed.
                ocx.AutoFilePrefix = value;
            }
        }

        /// <summary>
        /// The attributes are listed in the opposite order from AutoFilePrefix, which has no effect
        /// because attribute order is not significant.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2f0)]
        public virtual bool AutoRefreshPreview
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoRefreshPreview", ActiveXInvokeKind.PropertyGet);
                }
                // The bool is returned exactly as ocx reports it.
                return ocx.AutoRefreshPreview;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoRefreshPreview", ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoRefreshPreview = value;
            }
        }

        /// <summary>
        /// A bool forwarded unchanged; only the property name in the exception differs from its
        /// neighbours.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2f1)]
        public virtual bool AutoStartPlayer
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoStartPlayer", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AutoStartPlayer;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AutoStartPlayer", ActiveXInvokeKind.PropertySet);
                }
                ocx.AutoStartPlayer = value;
            }
        }

        /// <summary>
        /// A bool pass-through whose getter and setter follow the pattern of the first property in
        /// this part.
        /// </summary>
        [DispId(0x2f2)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AVIFormatOpenDML
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIFormatOpenDML", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AVIFormatOpenDML;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIFormatOpenDML", ActiveXInvokeKind.PropertySet);
                }
                ocx.AVIFormatOpenDML = value;
            }
        }

        /// <summary>
        /// A separate bool from AVIFormatOpenDML; the wrapper does not link the two, so any
        /// dependency between them is up to ocx.
        /// </summary>
        [DispId(0x2f3)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool AVIFormatOpenDMLCompatibilityIndex
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIFormatOpenDMLCompatibilityIndex", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.AVIFormatOpenDMLCompatibilityIndex;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("AVIFormatOpenDMLCompatibilityIndex", ActiveXInvokeKind.PropertySet);
                }
                ocx.AVIFormatOpenDMLCompatibilityIndex = value;
            }
        }

        /// <summary>
        /// ComAliasName records that the COM value underneath is a 32-bit unsigned OLE color, even
        /// though the .NET property is typed as Color.
        /// </summary>
        [DispId(0x2f4)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        public virtual Color BackgroundColor
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BackgroundColor", ActiveXInvokeKind.PropertyGet);
                }
                // GetColorFromOleColor turns the OLE color, laid out as 0x00BBGGRR, into a Color;
                // for example a raw value of 0x000000FF becomes a Color with R 255, G 0 and B 0.
                return GetColorFromOleColor(ocx.BackgroundColor);
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BackgroundColor", ActiveXInvokeKind.PropertySet);
                }
                // GetOleColorFromColor packs value back into the 0x00BBGGRR form, so the Color's
                // alpha channel has no place in what ocx receives.
                ocx.BackgroundColor = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// The enum is Vidgrab_NET.TxBorderStyle, the control's own type, and not the Windows Forms
        /// BorderStyle enum.
        /// </summary>
        [DispId(0x2f5)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxBorderStyle BorderStyle
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BorderStyle;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BorderStyle", ActiveXInvokeKind.PropertySet);
                }
                ocx.BorderStyle = value;
            }
        }

        /// <summary>
        /// An int forwarded as given, with the same null guard on both accessors.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2f6)]
        public virtual int BurstCount
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstCount", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BurstCount;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstCount", ActiveXInvokeKind.PropertySet);
                }
                // The wrapper does not check the count against any range; out-of-range values are
                // left for ocx to handle.
                ocx.BurstCount = value;
            }
        }

        /// <summary>
        /// An int pass-through like BurstCount; units and limits are whatever ocx applies.
        /// </summary>
        [DispId(0x2f7)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BurstInterval
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstInterval", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BurstInterval;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstInterval", ActiveXInvokeKind.PropertySet);
                }
                ocx.BurstInterval = value;
            }
        }

        /// <summary>
        /// 760 in decimal is 0x2f8, which fills the gap between BurstInterval at 0x2f7 and
        /// BurstType at 0x2f9.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(760)]
        public virtual bool BurstMode
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstMode", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BurstMode;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstMode", ActiveXInvokeKind.PropertySet);
                }
                // Turning the mode on or off is a single write to ocx; the wrapper does not
                // coordinate it with BurstCount or BurstInterval.
                ocx.BurstMode = value;
            }
        }

        /// <summary>
        /// The property is typed as TxFrameCaptureDest, so it takes the same enum values that any
        /// other capture-destination setting using that type would.
        /// </summary>
        [DispId(0x2f9)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxFrameCaptureDest BurstType
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstType", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.BurstType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("BurstType", ActiveXInvokeKind.PropertySet);
                }
                ocx.BurstType = value;
            }
        }

        /// <summary>
        /// A bool pass-through guarded like the rest.
        /// </summary>
        [DispId(0x2fa)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool CameraControlSettings
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CameraControlSettings", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CameraControlSettings;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CameraControlSettings", ActiveXInvokeKind.PropertySet);
                }
                ocx.CameraControlSettings = value;
            }
        }

        /// <summary>
        /// A string forwarded both ways without adding or stripping any leading dot.
        /// </summary>
        [DispId(0x2fb)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string CaptureFileExt
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CaptureFileExt", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CaptureFileExt;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CaptureFileExt", ActiveXInvokeKind.PropertySet);
                }
                // Whatever extension text is given, null included, goes to ocx unchanged.
                ocx.CaptureFileExt = value;
            }
        }

        /// <summary>
        /// Like BackgroundColor, a Color on the .NET side backed by an unsigned 32-bit OLE color in
        /// COM.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [ComAliasName("System.UInt32")]
        [DispId(0x2fc)]
        public virtual Color ColorKey
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("ColorKey", ActiveXInvokeKind.PropertyGet);
                }
                // The conversion follows BackgroundColor's getter, so ocx's raw value is read as
                // 0x00BBGGRR.
                return GetColorFromOleColor(ocx.ColorKey);
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("ColorKey", ActiveXInvokeKind.PropertySet);
                }
                // Any alpha in value is dropped by the conversion, so colors that differ only in
                // alpha reach ocx as the same value.
                ocx.ColorKey = GetOleColorFromColor(value);
            }
        }

        /// <summary>
        /// A bool forwarded on its own; setting it does not change ColorKey, and ColorKey does not
        /// change it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2fd)]
        public virtual bool ColorKeyEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("ColorKeyEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.ColorKeyEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("ColorKeyEnabled", ActiveXInvokeKind.PropertySet);
                }
                ocx.ColorKeyEnabled = value;
            }
        }

        /// <summary>
        /// An enum of type TxCompressionMode, passed through without checks.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x2fe)]
        public virtual Vidgrab_NET.TxCompressionMode CompressionMode
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionMode", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CompressionMode;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionMode", ActiveXInvokeKind.PropertySet);
                }
                ocx.CompressionMode = value;
            }
        }

        /// <summary>
        /// Typed separately from CompressionMode as TxCompressionType; the wrapper keeps the two
        /// independent and forwards each value as given.
        /// </summary>
        [DispId(0x2ff)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxCompressionType CompressionType
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionType", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.CompressionType;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("CompressionType", ActiveXInvokeKind.PropertySet);
                }
                ocx.CompressionType = value;
            }
        }

        /// <summary>
        /// The first of the Display_ properties, which keep the underscore from the names on ocx
        /// and forward in the same way as the others.
        /// </summary>
        [DispId(0x300)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_Active
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Active", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Active;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Active", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Active = value;
            }
        }

        /// <summary>
        /// A bool pass-through; the wrapper does not require it to be set before
        /// Display_AlphaBlendValue.
        /// </summary>
        [DispId(0x301)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_AlphaBlendEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AlphaBlendEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_AlphaBlendEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AlphaBlendEnabled", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_AlphaBlendEnabled = value;
            }
        }

        /// <summary>
        /// 770 in decimal is 0x302, keeping the sequence between Display_AlphaBlendEnabled at 0x301
        /// and Display_AutoSize at 0x303.
        /// </summary>
        [DispId(770)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Display_AlphaBlendValue
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AlphaBlendValue", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_AlphaBlendValue;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AlphaBlendValue", ActiveXInvokeKind.PropertySet);
                }
                // The int goes to ocx as given; the wrapper enforces no range on it.
                ocx.Display_AlphaBlendValue = value;
            }
        }

        /// <summary>
        /// A bool forwarded unchanged to ocx.
        /// </summary>
        [DispId(0x303)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_AutoSize
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AutoSize", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_AutoSize;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AutoSize", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_AutoSize = value;
            }
        }

        /// <summary>
        /// A TxAspectRatio enum value, read from and written to ocx without translation.
        /// </summary>
        [DispId(0x304)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual Vidgrab_NET.TxAspectRatio Display_AspectRatio
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AspectRatio", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_AspectRatio;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_AspectRatio", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_AspectRatio = value;
            }
        }

        /// <summary>
        /// A bool pass-through guarded by the same ocx check.
        /// </summary>
        [DispId(0x305)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_Embedded
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Embedded", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Embedded;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Embedded", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Embedded = value;
            }
        }

        /// <summary>
        /// A bool forwarded as is; any window changes that follow from it happen inside ocx.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x306)]
        public virtual bool Display_FullScreen
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_FullScreen", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_FullScreen;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_FullScreen", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_FullScreen = value;
            }
        }

        /// <summary>
        /// An int forwarded unchanged; the wrapper does not keep Display_Height in step with its
        /// own Height inherited from Control.
        /// </summary>
        [DispId(0x307)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Display_Height
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Height", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Height;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Height", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Height = value;
            }
        }

        /// <summary>
        /// Together with Display_Top, this is a separate int that ocx holds; it is not the Left of
        /// the wrapper control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x308)]
        public virtual int Display_Left
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Left", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Left;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Left", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Left = value;
            }
        }

        /// <summary>
        /// An int index handed to ocx without a bounds check against the number of screens.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x309)]
        public virtual int Display_Monitor
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Monitor", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Monitor;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Monitor", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Monitor = value;
            }
        }

        /// <summary>
        /// A bool pass-through with the usual null guard.
        /// </summary>
        [DispId(0x30a)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_MouseMovesWindow
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_MouseMovesWindow", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_MouseMovesWindow;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_MouseMovesWindow", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_MouseMovesWindow = value;
            }
        }

        /// <summary>
        /// Typed as int; ocx receives whatever integer the caller supplies, with no scaling by the
        /// wrapper.
        /// </summary>
        [DispId(0x30b)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Display_PanScanRatio
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_PanScanRatio", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_PanScanRatio;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_PanScanRatio", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_PanScanRatio = value;
            }
        }

        /// <summary>
        /// 780 in decimal is 0x30c, between Display_PanScanRatio at 0x30b and Display_Top at 0x30d.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(780)]
        public virtual bool Display_StayOnTop
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_StayOnTop", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_StayOnTop;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_StayOnTop", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_StayOnTop = value;
            }
        }

        /// <summary>
        /// An int forwarded unchanged, the counterpart of Display_Left on the vertical axis.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(0x30d)]
        public virtual int Display_Top
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Top", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Top;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Top", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_Top = value;
            }
        }

        /// <summary>
        /// A bool forwarded on its own, independent of Display_TransparentColorValue in the
        /// wrapper.
        /// </summary>
        [DispId(0x30e)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_TransparentColorEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_TransparentColorEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_TransparentColorEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_TransparentColorEnabled", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_TransparentColorEnabled = value;
            }
        }

        /// <summary>
        /// Unlike ColorKey and BackgroundColor, this color value is typed as a plain int, so no OLE
        /// color conversion is applied in either direction.
        /// </summary>
        [DispId(0x30f)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Display_TransparentColorValue
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_TransparentColorValue", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_TransparentColorValue;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_TransparentColorValue", ActiveXInvokeKind.PropertySet);
                }
                // The int is written as supplied; a caller holding a Color must convert it before
                // assigning.
                ocx.Display_TransparentColorValue = value;
            }
        }

        /// <summary>
        /// A bool pass-through guarded like the rest.
        /// </summary>
        [DispId(0x310)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_VideoPortEnabled
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_VideoPortEnabled", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_VideoPortEnabled;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_VideoPortEnabled", ActiveXInvokeKind.PropertySet);
                }
                ocx.Display_VideoPortEnabled = value;
            }
        }

        /// <summary>
        /// The last Display_ property, at dispatch id 0x311, which ends the sequence started at
        /// 0x2ec.
        /// </summary>
        [DispId(0x311)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Display_Visible
        {
            get
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Visible", ActiveXInvokeKind.PropertyGet);
                }
                return ocx.Display_Visible;
            }
            set
            {
                if (ocx == null)
                {
                    throw new InvalidActiveXStateException("Display_Visible", ActiveXInvokeKind.PropertySet);
                }
                // Only ocx's Display_Visible is written; the wrapper's own Visible property
                // inherited from Control is left unchanged.
                ocx.Display_Visible = value;
            }
        }
    }
}
