/*
 * Exposes a block of the hosted ActiveX image control's properties on the AxImageBox wrapper:
 * three read-only TWAIN resolution values, four read-write TWAIN and bitmap settings, and a run of
 * FFO_ string and DateTime fields that includes sixteen custom string fields. Every accessor
 * checks the ocx field first. When ocx holds an object, the call passes straight through to the
 * same-named member on it. When ocx is null, the accessor throws InvalidActiveXStateException
 * naming the property and whether a get or a set was attempted. Nothing is cached, validated or
 * converted on this side, so these members are usable only once the control exists and ocx has
 * been assigned.
 */
namespace AxcsXImage
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    public partial class AxImageBox : AxHost
    {
        /// <summary>
        /// Read-only: with no setter, assigning it is a compile error. Browsable(false) keeps it
        /// out of the Properties window, and DesignerSerializationVisibility.Hidden stops the
        /// designer from writing its value into generated code. DispId is the COM dispatch
        /// identifier the member is exposed under. The ids in this file climb in step with the
        /// member order, from 0xcc here up to 0xf2 on the last custom field.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xcc)]
        public virtual double YTwainResMin
        {
            // Each read goes to the control, because no copy is kept in the wrapper.
            get
            {
                // This null test is the only guard, and nothing stored locally can stand in for
                // the control when it is absent.
                if (this.ocx != null)
                {
                    // Returns the control's double unchanged, with no rounding, clamping or unit
                    // conversion here.
                    return this.ocx.YTwainResMin;
                }
                // The first argument is the property name as a literal string, so renaming the
                // property means updating this text by hand; PropertyGet marks the failure as a
                // read.
                throw new InvalidActiveXStateException("YTwainResMin", ActiveXInvokeKind.PropertyGet);
            }
        }
        /// <summary>
        /// Same read-only pass-through as YTwainResMin, on the next dispatch id. Since each read
        /// asks the control again, two reads can differ if the control's state changes between
        /// them.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xcd)]
        public virtual double YTwainResMax
        {
            get
            {
                // With ocx present, no exception is raised and the value comes back directly.
                if (this.ocx != null)
                {
                    return this.ocx.YTwainResMax;
                }
                // A missing control gives an exception rather than a default such as zero, so
                // callers cannot mistake "no control" for a real bound.
                throw new InvalidActiveXStateException("YTwainResMax", ActiveXInvokeKind.PropertyGet);
            }
        }
        /// <summary>
        /// The attributes appear in a different order than on the neighbouring properties; C#
        /// attribute order has no effect, so the metadata matches that of the other hidden,
        /// non-browsable members.
        /// </summary>
        [Browsable(false), DispId(0xce), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double YTwainResStep
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.YTwainResStep;
                }
                throw new InvalidActiveXStateException("YTwainResStep", ActiveXInvokeKind.PropertyGet);
            }
        }
        /// <summary>
        /// Unlike the resolution values, this has no Browsable(false), so Browsable keeps its
        /// default of true and the property appears in the Properties window. Hidden still keeps it
        /// out of designer-generated code, so a value typed there at design time is passed to the
        /// control but not saved into the form's initialization code.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd0)]
        public virtual string TwainAppName
        {
            get
            {
                if (this.ocx != null)
                {
                    // The string comes back exactly as the control returns it; this wrapper adds
                    // no null-to-empty mapping.
                    return this.ocx.TwainAppName;
                }
                throw new InvalidActiveXStateException("TwainAppName", ActiveXInvokeKind.PropertyGet);
            }
            // Setters follow the same guard as getters, so a write is never deferred until the
            // control exists.
            set
            {
                if (this.ocx != null)
                {
                    // The value is forwarded as is, null included; whether null or an empty string
                    // is accepted is decided by the control.
                    this.ocx.TwainAppName = value;
                }
                else
                {
                    // In the null case the assigned value is discarded, and PropertySet tells the
                    // catcher that a write, not a read, failed.
                    throw new InvalidActiveXStateException("TwainAppName", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A read-write bool that, like TwainAppName, lacks Browsable(false) and so is listed in
        /// the Properties window while remaining unserialized by the designer.
        /// </summary>
        [DispId(0xd1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ScaleToGray
        {
            get
            {
                if (this.ocx != null)
                {
                    // The bool comes back from the control on every read; toggling it twice in a
                    // row sets the control twice, with no local short-circuit when the value is
                    // unchanged.
                    return this.ocx.ScaleToGray;
                }
                throw new InvalidActiveXStateException("ScaleToGray", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.ScaleToGray = value;
                }
                else
                {
                    // A set on a missing control throws rather than being remembered, so code that
                    // sets this before the control is created must catch the exception or wait for
                    // ocx.
                    throw new InvalidActiveXStateException("ScaleToGray", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// The dispatch id is written in decimal here: 210 equals 0xd2, which places it between
        /// ScaleToGray at 0xd1 and TwainAutoDeskew at 0xd3. The compiled attribute is the same in
        /// either notation.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(210)]
        public virtual bool ReleaseBMPHandle
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.ReleaseBMPHandle;
                }
                throw new InvalidActiveXStateException("ReleaseBMPHandle", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    // Only the flag is forwarded; this wrapper holds no bitmap handle of its own
                    // and takes no action when the flag changes.
                    this.ocx.ReleaseBMPHandle = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("ReleaseBMPHandle", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A hidden, non-browsable read-write bool with the same guarded pass-through on both
        /// accessors.
        /// </summary>
        [DispId(0xd3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual bool TwainAutoDeskew
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.TwainAutoDeskew;
                }
                throw new InvalidActiveXStateException("TwainAutoDeskew", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    // The control receives the new value immediately; any effect it has is applied
                    // inside the control, not in this class.
                    this.ocx.TwainAutoDeskew = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("TwainAutoDeskew", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Begins the FFO_ group, where every member is a read-write string or DateTime, hidden
        /// from both the property grid and designer serialization, and guarded by the same ocx null
        /// check.
        /// </summary>
        [Browsable(false), DispId(0xd5), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_EditStatus
        {
            get
            {
                if (this.ocx != null)
                {
                    // The string is the control's current value, so edits made through the
                    // control's own interface show up here on the next read.
                    return this.ocx.FFO_EditStatus;
                }
                throw new InvalidActiveXStateException("FFO_EditStatus", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_EditStatus = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_EditStatus", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string pass-through on dispatch id 0xd6; nothing checks its format or length before it
        /// reaches the control.
        /// </summary>
        [Browsable(false), DispId(0xd6), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_FixtureIdentifier
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_FixtureIdentifier;
                }
                throw new InvalidActiveXStateException("FFO_FixtureIdentifier", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    // A null ocx skips this assignment and goes to the throw, so the value never
                    // reaches the control.
                    this.ocx.FFO_FixtureIdentifier = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_FixtureIdentifier", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// The first of four DateTime members. DateTime is a value type, so the getter cannot
        /// return null; it returns whatever DateTime the control's member yields.
        /// </summary>
        [Browsable(false), DispId(0xd7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual DateTime FFO_DateReleased
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_DateReleased;
                }
                throw new InvalidActiveXStateException("FFO_DateReleased", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    // The whole DateTime is forwarded, time-of-day part included; nothing here
                    // truncates it to a date.
                    this.ocx.FFO_DateReleased = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_DateReleased", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A separate DateTime from FFO_DateReleased with its own dispatch id. This wrapper neither
        /// merges nor splits date and time portions between the two, so callers set each one
        /// themselves.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd8)]
        public virtual DateTime FFO_TimeReleased
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_TimeReleased;
                }
                throw new InvalidActiveXStateException("FFO_TimeReleased", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_TimeReleased = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_TimeReleased", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string member on id 0xd9 with the standard guarded get and set.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xd9)]
        public virtual string FFO_ReferenceService
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_ReferenceService;
                }
                throw new InvalidActiveXStateException("FFO_ReferenceService", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_ReferenceService = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_ReferenceService", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// The second DateTime in the group; the same value-type rules as FFO_DateReleased apply,
        /// with no null return and the full value passed on set.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xda)]
        public virtual DateTime FFO_ReferenceDate
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_ReferenceDate;
                }
                throw new InvalidActiveXStateException("FFO_ReferenceDate", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_ReferenceDate = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_ReferenceDate", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Despite its name, this is typed string, so any text is passed through; the wrapper does
        /// no numeric parsing.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xdb)]
        public virtual string FFO_ReferenceNumber
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_ReferenceNumber;
                }
                throw new InvalidActiveXStateException("FFO_ReferenceNumber", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_ReferenceNumber = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_ReferenceNumber", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// The id is written as decimal 220, which is 0xdc and follows FFO_ReferenceNumber at 0xdb.
        /// This is the fourth and last DateTime member here.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(220)]
        public virtual DateTime FFO_TimeCreated
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_TimeCreated;
                }
                throw new InvalidActiveXStateException("FFO_TimeCreated", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_TimeCreated = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_TimeCreated", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string pass-through on 0xdd; the exception text names this property so failures can be
        /// traced to it.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xdd)]
        public virtual string FFO_OriginatingProgram
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_OriginatingProgram;
                }
                throw new InvalidActiveXStateException("FFO_OriginatingProgram", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_OriginatingProgram = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_OriginatingProgram", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Typed string, so the control gets the text as given, with no parsing into numeric parts
        /// in this wrapper.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xde)]
        public virtual string FFO_ProgramVersion
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_ProgramVersion;
                }
                throw new InvalidActiveXStateException("FFO_ProgramVersion", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_ProgramVersion = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_ProgramVersion", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string member on 0xdf; the attributes are reordered again, which has no effect.
        /// </summary>
        [DispId(0xdf), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual string FFO_ObjectCycle
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_ObjectCycle;
                }
                throw new InvalidActiveXStateException("FFO_ObjectCycle", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_ObjectCycle = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_ObjectCycle", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string member on 0xe0 with the same null-guarded forwarding.
        /// </summary>
        [Browsable(false), DispId(0xe0), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_Sublocation
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_Sublocation;
                }
                throw new InvalidActiveXStateException("FFO_Sublocation", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_Sublocation = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_Sublocation", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string pass-through; no length or character check is made before the value reaches the
        /// control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), DispId(0xe1)]
        public virtual string FFO_CountryCode
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CountryCode;
                }
                throw new InvalidActiveXStateException("FFO_CountryCode", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CountryCode = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CountryCode", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// A string member on 0xe2, the last named field before the custom fields begin.
        /// </summary>
        [Browsable(false), DispId(0xe2), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_LocalCaption
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_LocalCaption;
                }
                throw new InvalidActiveXStateException("FFO_LocalCaption", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_LocalCaption = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_LocalCaption", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// The first of sixteen custom string fields. Their ids run consecutively from 0xe3 for
        /// field 1 to 0xf2 for field 16, because 0xe3 plus 15 is 0xf2. A new field added to the
        /// sequence must keep to this numbering and to the matching exception string.
        /// </summary>
        [DispId(0xe3), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField1
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField1;
                }
                throw new InvalidActiveXStateException("FFO_CustomField1", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField1 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField1", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 2 on 0xe4, following field 1 by one id.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), DispId(0xe4)]
        public virtual string FFO_CustomField2
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField2;
                }
                throw new InvalidActiveXStateException("FFO_CustomField2", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField2 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField2", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 3 on 0xe5; each custom field is independent, and writing one does not touch
        /// the others here.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), DispId(0xe5)]
        public virtual string FFO_CustomField3
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField3;
                }
                throw new InvalidActiveXStateException("FFO_CustomField3", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField3 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField3", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Written as decimal 230, which is 0xe6 and sits in sequence after field 3 at 0xe5, so
        /// field 4's id is consistent with its neighbours.
        /// </summary>
        [Browsable(false), DispId(230), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField4
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField4;
                }
                throw new InvalidActiveXStateException("FFO_CustomField4", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField4 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField4", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 5 on 0xe7 with the standard guard on get and set.
        /// </summary>
        [DispId(0xe7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual string FFO_CustomField5
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField5;
                }
                throw new InvalidActiveXStateException("FFO_CustomField5", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField5 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField5", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 6 on 0xe8; like the other custom fields, it forwards null or any text
        /// unchanged.
        /// </summary>
        [Browsable(false), DispId(0xe8), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField6
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField6;
                }
                throw new InvalidActiveXStateException("FFO_CustomField6", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField6 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField6", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 7 on 0xe9.
        /// </summary>
        [Browsable(false), DispId(0xe9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField7
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField7;
                }
                throw new InvalidActiveXStateException("FFO_CustomField7", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField7 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField7", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 8 on 0xea; its exception string is "FFO_CustomField8" and must stay in step
        /// with the property name.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false), DispId(0xea)]
        public virtual string FFO_CustomField8
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField8;
                }
                throw new InvalidActiveXStateException("FFO_CustomField8", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField8 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField8", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 9 on 0xeb.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xeb)]
        public virtual string FFO_CustomField9
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField9;
                }
                throw new InvalidActiveXStateException("FFO_CustomField9", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField9 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField9", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 10 on 0xec; the two-digit suffix begins here, so the exception strings now
        /// end in two digits as well.
        /// </summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(0xec)]
        public virtual string FFO_CustomField10
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField10;
                }
                throw new InvalidActiveXStateException("FFO_CustomField10", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField10 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField10", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 11 on 0xed.
        /// </summary>
        [Browsable(false), DispId(0xed), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField11
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField11;
                }
                throw new InvalidActiveXStateException("FFO_CustomField11", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField11 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField11", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 12 on 0xee.
        /// </summary>
        [DispId(0xee), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField12
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField12;
                }
                throw new InvalidActiveXStateException("FFO_CustomField12", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField12 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField12", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 13 on 0xef, the last id before the decimal-written 240.
        /// </summary>
        [DispId(0xef), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual string FFO_CustomField13
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField13;
                }
                throw new InvalidActiveXStateException("FFO_CustomField13", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField13 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField13", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Written as decimal 240, which is 0xf0 and follows field 13 at 0xef.
        /// </summary>
        [Browsable(false), DispId(240), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField14
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField14;
                }
                throw new InvalidActiveXStateException("FFO_CustomField14", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField14 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField14", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 15 on 0xf1.
        /// </summary>
        [Browsable(false), DispId(0xf1), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField15
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField15;
                }
                throw new InvalidActiveXStateException("FFO_CustomField15", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    this.ocx.FFO_CustomField15 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField15", ActiveXInvokeKind.PropertySet);
                }
            }
        }
        /// <summary>
        /// Custom field 16 on 0xf2, the highest dispatch id in this file and the end of the
        /// consecutive custom-field range.
        /// </summary>
        [DispId(0xf2), Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string FFO_CustomField16
        {
            get
            {
                if (this.ocx != null)
                {
                    return this.ocx.FFO_CustomField16;
                }
                throw new InvalidActiveXStateException("FFO_CustomField16", ActiveXInvokeKind.PropertyGet);
            }
            set
            {
                if (this.ocx != null)
                {
                    // As in every setter here, the value reaches the control only when ocx is
                    // non-null; otherwise the else branch below throws and the value is lost.
                    this.ocx.FFO_CustomField16 = value;
                }
                else
                {
                    throw new InvalidActiveXStateException("FFO_CustomField16", ActiveXInvokeKind.PropertySet);
                }
            }
        }
    }
}
