#pragma warning disable 1591

using System.ComponentModel;
using System.Runtime.InteropServices;

namespace AxcsXImage {
    
    public partial class AxImageBox : System.Windows.Forms.AxHost {
        /// <summary>
        /// Browsable(false) keeps this property out of the designer's Properties window.
        /// DesignerSerializationVisibility.Hidden stops the form designer from writing an
        /// assignment for it into generated initialization code, so its value is set only from code
        /// at run time. Both attributes sit on every property in this part except DragDropActive,
        /// which carries only the second.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(374)]
        public virtual bool TextFontBold {
            // The getter holds no logic beyond the guard and the forward, so its result is exactly
            // what the control reports at the moment of the call.
            get {
                // The null test has to run before ocx is touched. Without it, a read while ocx is
                // null would end in a NullReferenceException instead of the AxHost exception that
                // names the member and the kind of access.
                if ((this.ocx == null)) {
                    // PropertyGet marks this failure as a read; the setter passes PropertySet, so
                    // a caller catching the exception can tell which direction failed.
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextFontBold", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached in the wrapper, so two reads can give different results if the
                // control's setting changes between them.
                return this.ocx.TextFontBold;
            }
            // The setter repeats the guard on its own, because a caller may write without ever
            // having read, and a successful earlier read proves nothing about ocx now.
            set {
                // Same ordering rule as in the getter: check first, then forward. Swapping them
                // would turn the descriptive exception into a NullReferenceException.
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextFontBold", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The bool goes straight to the control. No validation happens here and the
                // wrapper raises no change notification of its own.
                this.ocx.TextFontBold = value;
            }
        }
        
        /// <summary>
        /// Same forward-to-control shape as TextFontBold. Writing this flag writes only this
        /// member, and TextFontBold is not touched by the call.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(375)]
        public virtual bool TextFontItalic {
            // Example: reading TextFontItalic while ocx is null throws
            // InvalidActiveXStateException carrying the name "TextFontItalic" and PropertyGet;
            // with ocx set, the control's current bool is returned.
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextFontItalic", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TextFontItalic;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TextFontItalic", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TextFontItalic = value;
            }
        }
        
        /// <summary>
        /// A double passes through unchanged in both directions.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(376)]
        public virtual double BlankBorder {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BlankBorder", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BlankBorder;
            }
            // No range check is made, so whatever double the caller supplies, including a negative
            // value or NaN, reaches the control as is.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("BlankBorder", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BlankBorder = value;
            }
        }
        
        /// <summary>
        /// A plain bool pass-through. Like the other properties, it is virtual, so a subclass may
        /// override it, but an override that skips the ocx null test loses the
        /// InvalidActiveXStateException behaviour.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(377)]
        public virtual bool TwainAutoBorder {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TwainAutoBorder", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TwainAutoBorder;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TwainAutoBorder", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TwainAutoBorder = value;
            }
        }
        
        /// <summary>
        /// Example: setting HTTPTimeout = 30 while ocx is null throws InvalidActiveXStateException
        /// with the name "HTTPTimeout" and PropertySet. The 30 is kept nowhere, so it must be
        /// assigned again once ocx is available.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(383)]
        public virtual int HTTPTimeout {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HTTPTimeout", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HTTPTimeout;
            }
            // The int is forwarded without clamping, so zero or a negative number is passed to the
            // control unchanged.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HTTPTimeout", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.HTTPTimeout = value;
            }
        }
        
        /// <summary>
        /// FFO_Marked and FFO_MarkedDefined are separate members. Reading both takes two
        /// independent calls to the control, and nothing here makes the pair consistent with each
        /// other.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(384)]
        public virtual bool FFO_Marked {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_Marked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_Marked;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_Marked", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_Marked = value;
            }
        }
        
        /// <summary>
        /// Same get/set forwarding as FFO_Marked. Setting one of the two does not set the other
        /// from this wrapper.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(385)]
        public virtual bool FFO_MarkedDefined {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_MarkedDefined", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_MarkedDefined;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_MarkedDefined", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_MarkedDefined = value;
            }
        }
        
        /// <summary>
        /// String properties forward the reference as given. The wrapper neither trims nor tests
        /// for null or empty, so a null or "" assigned here is handed to the control as is.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(386)]
        public virtual string FFO_CiAdrExtAdr {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrExtAdr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiAdrExtAdr;
            }
            // No length limit is applied here; any constraint on the text is whatever the control
            // enforces.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrExtAdr", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiAdrExtAdr = value;
            }
        }
        
        /// <summary>
        /// The FFO_CiAdr members from here on share one shape, differing only in name and DispId.
        /// Each is read and written on its own, with no grouping of the address fields into one
        /// call.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(387)]
        public virtual string FFO_CiAdrCity {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrCity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiAdrCity;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrCity", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiAdrCity = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. The exception name passed is the literal
        /// "FFO_CiAdrRegion", which has to be edited by hand if the property is renamed.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(388)]
        public virtual string FFO_CiAdrRegion {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrRegion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiAdrRegion;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrRegion", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiAdrRegion = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through as the other FFO_CiAdr members.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(389)]
        public virtual string FFO_CiAdrCtry {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrCtry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiAdrCtry;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrCtry", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiAdrCtry = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. A value written here is not checked against
        /// FFO_CiAdrCtry or any other field.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(390)]
        public virtual string FFO_CiAdrPcode {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrPcode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiAdrPcode;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiAdrPcode", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiAdrPcode = value;
            }
        }
        
        /// <summary>
        /// The FFO_Ci...Work strings follow the same get/set pattern as the address fields above.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(391)]
        public virtual string FFO_CiTelWork {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiTelWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiTelWork;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiTelWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiTelWork = value;
            }
        }
        
        /// <summary>
        /// The text is forwarded without any format check; whatever string the caller gives is
        /// passed on.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(392)]
        public virtual string FFO_CiEmailWork {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiEmailWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiEmailWork;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiEmailWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiEmailWork = value;
            }
        }
        
        /// <summary>
        /// Same guarded pass-through. No parsing of the text takes place in the wrapper.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(393)]
        public virtual string FFO_CiUrlWork {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiUrlWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_CiUrlWork;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_CiUrlWork", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_CiUrlWork = value;
            }
        }
        
        /// <summary>
        /// Read-only: there is no setter, so assigning to it does not compile. The bool comes only
        /// from the control and is not worked out from the FFO_Ci strings above.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(394)]
        public virtual bool FFO_HasContactInfo {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_HasContactInfo", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_HasContactInfo;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through, readable and writable.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(395)]
        public virtual string FFO_IntellectualGenre {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_IntellectualGenre", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_IntellectualGenre;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_IntellectualGenre", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_IntellectualGenre = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. Its DispId of 396 is followed in this part by 398 on
        /// FFO_SceneCount, so the ids are not consecutive and must not be renumbered to close gaps.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(396)]
        public virtual string FFO_RightsUsageTerms {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_RightsUsageTerms", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_RightsUsageTerms;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_RightsUsageTerms", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.FFO_RightsUsageTerms = value;
            }
        }
        
        /// <summary>
        /// Read-only count, fetched from the control on every read. Where one bound is needed for a
        /// whole loop, read it once into a local, since each access is a fresh call that can throw
        /// if ocx has become null.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(398)]
        public virtual int FFO_SceneCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_SceneCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_SceneCount;
            }
        }
        
        /// <summary>
        /// Read-only int with the same behaviour as FFO_SceneCount: no setter, guarded get, no
        /// caching.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(404)]
        public virtual int FFO_SubjectCodeCount {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("FFO_SubjectCodeCount", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.FFO_SubjectCodeCount;
            }
        }
        
        /// <summary>
        /// Read-only flag. Because it has no setter, only the PropertyGet form of the exception can
        /// arise from it.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(409)]
        public virtual bool HasXMP {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("HasXMP", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.HasXMP;
            }
        }
        
        /// <summary>
        /// A writable bool forwarded to the control. The wrapper does not link it to HasXMP; any
        /// relation between them exists only inside the control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(410)]
        public virtual bool KeepXMP {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("KeepXMP", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.KeepXMP;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("KeepXMP", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.KeepXMP = value;
            }
        }
        
        /// <summary>
        /// Same guarded bool pass-through as KeepXMP, with its own separate dispatch id.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(411)]
        public virtual bool XMPPriority {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XMPPriority", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XMPPriority;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XMPPriority", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XMPPriority = value;
            }
        }
        
        /// <summary>
        /// A plain bool pass-through. The wrapper adds no mouse handling of its own; the value just
        /// reaches the control.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(412)]
        public virtual bool MouseSelectToEdge {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseSelectToEdge", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MouseSelectToEdge;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("MouseSelectToEdge", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MouseSelectToEdge = value;
            }
        }
        
        /// <summary>
        /// The four PDF strings that start here are independent members. Each one is set by its own
        /// call, and none of them fills in another.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(413)]
        public virtual string PDFTitle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PDFTitle;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFTitle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PDFTitle = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through as PDFTitle.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(414)]
        public virtual string PDFSubject {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFSubject", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PDFSubject;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFSubject", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PDFSubject = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. Null or empty input is forwarded unchanged.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(415)]
        public virtual string PDFAuthor {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFAuthor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PDFAuthor;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFAuthor", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PDFAuthor = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. Any splitting of the text is left to the control,
        /// since the wrapper passes the whole string as one value.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(416)]
        public virtual string PDFKeywords {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFKeywords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PDFKeywords;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("PDFKeywords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PDFKeywords = value;
            }
        }
        
        /// <summary>
        /// Read-only double fetched from the control. The wrapper never computes it.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(417)]
        public virtual double DeskewAngle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeskewAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeskewAngle;
            }
        }
        
        /// <summary>
        /// An int, while DeskewAngle is a double. Comparing them promotes the int, for example a
        /// DeskewMaxAngle of 10 is compared as 10.0.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(419)]
        public virtual int DeskewMaxAngle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeskewMaxAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DeskewMaxAngle;
            }
            // The int is forwarded without any range check, so negative values are passed on
            // unchanged.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DeskewMaxAngle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DeskewMaxAngle = value;
            }
        }
        
        /// <summary>
        /// A plain bool pass-through with the standard ocx null guard on both accessors.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(422)]
        public virtual bool DetectBorderWhite {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DetectBorderWhite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DetectBorderWhite;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DetectBorderWhite", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DetectBorderWhite = value;
            }
        }
        
        /// <summary>
        /// The XP_ strings from here to XP_Subject share one shape. None of them writes PDFTitle or
        /// the other PDF members above; each goes to its own member of ocx.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(424)]
        public virtual string XP_Title {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XP_Title;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Title", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XP_Title = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through as XP_Title.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(425)]
        public virtual string XP_Comments {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Comments", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XP_Comments;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Comments", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XP_Comments = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. The text is handed on whole, without splitting or
        /// trimming.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(426)]
        public virtual string XP_Keywords {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Keywords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XP_Keywords;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Keywords", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XP_Keywords = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through. It is separate from PDFAuthor, so setting one leaves
        /// the other as the control holds it.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(427)]
        public virtual string XP_Author {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Author", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XP_Author;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Author", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XP_Author = value;
            }
        }
        
        /// <summary>
        /// Same guarded string pass-through, the last of the XP_ group.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(428)]
        public virtual string XP_Subject {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Subject", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XP_Subject;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("XP_Subject", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XP_Subject = value;
            }
        }
        
        /// <summary>
        /// A writable bool forwarded to the control. Paired in name with TwainMICRHandle, but the
        /// wrapper ties the two together in no way.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(430)]
        public virtual bool TwainMICREnabled {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TwainMICREnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TwainMICREnabled;
            }
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TwainMICREnabled", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.TwainMICREnabled = value;
            }
        }
        
        /// <summary>
        /// Read-only int that is returned exactly as the control reports it. The wrapper does not
        /// check it or turn it into any managed object.
        /// </summary>
        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(431)]
        public virtual int TwainMICRHandle {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("TwainMICRHandle", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.TwainMICRHandle;
            }
        }
        
        /// <summary>
        /// This is the only property in this part without Browsable(false), so it is listed in the
        /// designer's Properties window, since Browsable defaults to true.
        /// DesignerSerializationVisibility.Hidden still keeps any value set there out of generated
        /// initialization code.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(432)]
        public virtual bool DragDropActive {
            get {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DragDropActive", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DragDropActive;
            }
            // Same guarded setter: with ocx null the assignment throws PropertySet and the value
            // is dropped; otherwise the bool goes straight to the control.
            set {
                if ((this.ocx == null)) {
                    throw new System.Windows.Forms.AxHost.InvalidActiveXStateException("DragDropActive", System.Windows.Forms.AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DragDropActive = value;
            }
        }
    }
}
