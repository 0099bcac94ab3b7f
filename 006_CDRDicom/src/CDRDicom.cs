/*
 * Declares managed views of a COM imaging server's application and exam-document objects and turns
 * the server's COM connection points into .NET events. Calls on ApplicationClass and
 * ExamDocumentClass go out to the COM object through IDispatch, matched by the DispIds shown.
 * Events come back through sink helpers. Adding a handler makes an event provider look up the
 * server's connection point once, advise a new sink helper that holds the handler, and keep that
 * helper in a list. Removing the handler finds the helper, unadvises it by its cookie, and
 * releases the connection point when the last helper is gone.
 */
using System;
using System.Collections;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace CDRDicom
{
    /// <summary>
    /// Coclass for the application object. It has no managed bodies, so the runtime forwards every
    /// extern member to the COM object. ComSourceInterfaces names ICDRApplicationEvents as the
    /// interface whose incoming calls appear as this class's events.
    /// </summary>
    [ComImport, Guid("E7D0A248-0C4C-11D6-8294-00B0D0403E92"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FAppObject | TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FPreDeclId), ComSourceInterfaces("CDRDicom.ICDRApplicationEvents\u0000\u0000")]
    public class ApplicationClass : ICDRApplication, Application, ICDRApplicationEvents_Event
    {
        /// <summary>
        /// These DispIds must equal those in ICDRApplication, because calls reach the server's
        /// methods by number, not by name.
        /// </summary>
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void Quit();
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetUserCtrl();
        /// <summary>
        /// The created object comes back as a plain object holding an IDispatch pointer, so the
        /// caller must cast it to a suitable interface before calling its methods.
        /// </summary>
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object CreateExamDocument();
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object CreateZoomDocument();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object CreateDataQuery();
        public virtual extern event ICDRApplicationEvents_OnAcquireImageEventHandler OnAcquireImage;
        public virtual extern event ICDRApplicationEvents_OnQuitEventHandler OnQuit;
    }
    
    
    internal sealed partial class ICDRApplicationEvents_EventProvider : ICDRApplicationEvents_Event, IDisposable
    {
        // Fields
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Sink helpers currently advised, one per handler added. It is null until the first add
        /// and becomes null again after the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point for ICDRApplicationEvents. Every add checks it for null to decide
        /// whether Init must run first.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        // Methods
        private void Init()
        {
            // Looks up the server's connection point for the events interface by its IID and
            // starts an empty helper list. Only the add accessors call this, and only while
            // m_ConnectionPoint is null, so it runs again after the last handler has been removed.
            IConnectionPoint connectionPoint = null;
            // This IID must equal the Guid on ICDRApplicationEvents, because each sink helper is
            // advised as that interface.
            Guid eventsGuid = new Guid("0371F1C0-51B7-46FD-90FC-65452851C065");
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each add creates its own sink helper and makes its own Advise call, so two handlers mean
        /// two COM connections. The server calls every sink for every event, and each sink passes
        /// the call on only to the delegate it holds.
        /// </summary>
        public event ICDRApplicationEvents_OnAcquireImageEventHandler OnAcquireImage
        {
            add
            {
                // Locks on the provider so that adds and removes on either of its events see a
                // consistent list and connection point.
                lock (this)
                {
                    // Also true after the last handler was removed, so a later add runs Init again
                    // and gets a fresh connection point.
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    ICDRApplicationEvents_SinkHelper sinkHelper = new ICDRApplicationEvents_SinkHelper();
                    int cookie = 0;
                    // Advise gives the helper to the server and returns a cookie that identifies
                    // this connection. Unadvise later needs exactly that cookie.
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    // Only this event's delegate is set. The helper's other delegate stays null,
                    // so the helper ignores the interface's other event.
                    sinkHelper.m_OnAcquireImageDelegate = value;
                    // The list keeps the helper reachable and lets remove find it again by its
                    // delegate.
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    // Removing a handler before any was added, or after all were removed, does
                    // nothing.
                    if (m_aEventSinkHelpers == null)
                    {
                        return;
                    }
                    // count is read before RemoveAt, so it holds the list's size before this
                    // removal. The loop breaks right after removing, so the shortened list is
                    // never indexed again.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        ICDRApplicationEvents_SinkHelper sinkHelper = (ICDRApplicationEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate.Equals matches on the same target and method. If one handler
                        // was added twice, each remove takes away only the first matching helper.
                        if (sinkHelper.m_OnAcquireImageDelegate != null && sinkHelper.m_OnAcquireImageDelegate.Equals(value))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            // A count of 1 means the list held only this helper and is now empty.
                            // Example: with two handlers added, the first remove sees count 2 and
                            // keeps the connection point. The second sees count 1, releases the
                            // point and nulls both fields, so the next add starts over in Init.
                            // Helpers of both events share this list, so the point is released
                            // only when no handler of either event is left.
                            if (count <= 1)
                            {
                                // Drops the runtime's reference to the connection point after the
                                // last Unadvise.
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Uses the same add and remove scheme as OnAcquireImage. Helpers made here carry only the
        /// quit delegate, and they share the one list and connection point with OnAcquireImage.
        /// </summary>
        public event ICDRApplicationEvents_OnQuitEventHandler OnQuit
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    ICDRApplicationEvents_SinkHelper sinkHelper = new ICDRApplicationEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnQuitDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers == null)
                    {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        ICDRApplicationEvents_SinkHelper sinkHelper = (ICDRApplicationEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnQuitDelegate != null && sinkHelper.m_OnQuitDelegate.Equals(value))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// aContainer must implement IConnectionPointContainer, or the cast throws
        /// InvalidCastException. No connection point is looked up until the first handler is added.
        /// </summary>
        public ICDRApplicationEvents_EventProvider(object aContainer)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)aContainer;
        }

        public void Dispose()
        {
            // Invokes the Finalize method found for this type through reflection, so its cleanup
            // runs now. SuppressFinalize then keeps the garbage collector from running it a second
            // time.
            GetType().GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
    
    
    /// <summary>
    /// Sink object that the server calls for ICDRApplicationEvents. Each instance passes calls on
    /// to at most one delegate, set by the event provider.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class ICDRApplicationEvents_SinkHelper : ICDRApplicationEvents
    {
        // Fields
        [NonSerialized]
        public ICDRApplicationEvents_OnAcquireImageEventHandler m_OnAcquireImageDelegate;
        [NonSerialized]
        public ICDRApplicationEvents_OnQuitEventHandler m_OnQuitDelegate;
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise. It stays 0 until the provider stores the
        /// real value after advising.
        /// </summary>
        [NonSerialized]
        public int m_dwCookie;

        // Methods
        public void OnAcquireImage(object image)
        {
            // A call for an event this helper was not created for finds its delegate null and goes
            // no further.
            if (m_OnAcquireImageDelegate != null)
            {
                m_OnAcquireImageDelegate(image);
            }
        }

        public void OnQuit()
        {
            if (m_OnQuitDelegate != null)
            {
                m_OnQuitDelegate();
            }
        }

        /// <summary>
        /// Being internal, helpers are created only within this assembly. All fields start empty
        /// until a provider fills them after Advise.
        /// </summary>
        internal ICDRApplicationEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnAcquireImageDelegate = null;
            m_OnQuitDelegate = null;
        }
    }
    
    
    /// <summary>
    /// Coclass for the exam document. Like ApplicationClass, it only forwards its extern members to
    /// the COM object by DispId, and ComSourceInterfaces ties its events to IExamDocumentEvents.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("9E9DA868-0F4A-11D6-8296-00B0D0403E92"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("CDRDicom.IExamDocumentEvents\u0000\u0000")]
    public class ExamDocumentClass : IExamDocument, ExamDocument, IExamDocumentEvents_Event
    {
        /// <summary>
        /// Each method returns the true or false that the server reports. The wrapper adds no
        /// checks of its own.
        /// </summary>
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadPatient([MarshalAs(UnmanagedType.BStr)] string LastName, [MarshalAs(UnmanagedType.BStr)] string FirstName, [MarshalAs(UnmanagedType.BStr)] string IDNumber);
        /// <summary>
        /// ExamDate is sent as a COM DATE, the default marshaling for DateTime, so its time of day
        /// goes along with it.
        /// </summary>
        [DispId(0x65), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadExam([MarshalAs(UnmanagedType.BStr)] string LastName, [MarshalAs(UnmanagedType.BStr)] string FirstName, [MarshalAs(UnmanagedType.BStr)] string IDNumber, DateTime ExamDate);
        /// <summary>
        /// Accepts any object that exposes IDispatch. It is passed to the server as a dispatch
        /// pointer.
        /// </summary>
        [DispId(0x66), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool LoadCDRData([MarshalAs(UnmanagedType.IDispatch)] object CDRDataObject);
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ImportStudy([MarshalAs(UnmanagedType.BStr)] string DicomDirPath, [MarshalAs(UnmanagedType.BStr)] string StudyUID, bool bShow);
        [DispId(0x68), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool NewExam(bool bAllowNewPatient);
        /// <summary>
        /// CompressionType is 0 when the caller leaves it out. The wrapper passes the value on
        /// unchanged and neither checks nor maps it.
        /// </summary>
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ExportImage([MarshalAs(UnmanagedType.IDispatch)] object image, [MarshalAs(UnmanagedType.BStr)] string ImageFilePath, [In] int CompressionType = 0);
        [DispId(0x6a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ExportStudy([MarshalAs(UnmanagedType.BStr)] string DirPath, [MarshalAs(UnmanagedType.BStr)] string FileBase, [In] int CompressionType = 0);
        /// <summary>
        /// image is optional and marshaled as a VARIANT. When a C# caller omits it, the compiler
        /// passes Type.Missing, which the marshaler sends as a missing parameter.
        /// </summary>
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern bool ImportImage([MarshalAs(UnmanagedType.BStr)] string ImageFilePath, [Optional, MarshalAs(UnmanagedType.Struct), In] object image);
        public virtual extern event IExamDocumentEvents_OnNewExamEventHandler OnNewExam;
        public virtual extern event IExamDocumentEvents_OnOpenPatientEventHandler OnOpenPatient;
        public virtual extern event IExamDocumentEvents_OnCloseEventHandler OnClose;
    }
    
    
    internal sealed partial class IExamDocumentEvents_EventProvider : IExamDocumentEvents_Event, IDisposable
    {
        // Fields
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Helpers advised for any of the three events, one per handler. It is null before the
        /// first add and after the last remove.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Connection point for IExamDocumentEvents. Every add checks it for null to decide whether
        /// Init must run.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        // Methods
        private void Init()
        {
            IConnectionPoint connectionPoint = null;
            // Must equal the Guid on IExamDocumentEvents, because helpers are advised as that
            // interface.
            Guid eventsGuid = new Guid("E3991216-38E8-431D-ADB2-D022A89E2022");
            m_ConnectionPointContainer.FindConnectionPoint(ref eventsGuid, out connectionPoint);
            m_ConnectionPoint = connectionPoint;
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Follows the same scheme as ICDRApplicationEvents_EventProvider. All three events share
        /// one helper list and one connection point, so the point is released only when OnNewExam,
        /// OnOpenPatient and OnClose all have no handler left.
        /// </summary>
        public event IExamDocumentEvents_OnNewExamEventHandler OnNewExam
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    IExamDocumentEvents_SinkHelper sinkHelper = new IExamDocumentEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnNewExamDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers == null)
                    {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IExamDocumentEvents_SinkHelper sinkHelper = (IExamDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnNewExamDelegate != null && sinkHelper.m_OnNewExamDelegate.Equals(value))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as OnNewExam. A helper made here carries only the open-patient delegate and
        /// ignores the other two events.
        /// </summary>
        public event IExamDocumentEvents_OnOpenPatientEventHandler OnOpenPatient
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    IExamDocumentEvents_SinkHelper sinkHelper = new IExamDocumentEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnOpenPatientDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers == null)
                    {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IExamDocumentEvents_SinkHelper sinkHelper = (IExamDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnOpenPatientDelegate != null && sinkHelper.m_OnOpenPatientDelegate.Equals(value))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern again. The close delegate takes no arguments, matching OnClose on the
        /// events interface.
        /// </summary>
        public event IExamDocumentEvents_OnCloseEventHandler OnClose
        {
            add
            {
                lock (this)
                {
                    if (m_ConnectionPoint == null)
                    {
                        Init();
                    }
                    IExamDocumentEvents_SinkHelper sinkHelper = new IExamDocumentEvents_SinkHelper();
                    int cookie = 0;
                    m_ConnectionPoint.Advise(sinkHelper, out cookie);
                    sinkHelper.m_dwCookie = cookie;
                    sinkHelper.m_OnCloseDelegate = value;
                    m_aEventSinkHelpers.Add(sinkHelper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers == null)
                    {
                        return;
                    }
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        IExamDocumentEvents_SinkHelper sinkHelper = (IExamDocumentEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (sinkHelper.m_OnCloseDelegate != null && sinkHelper.m_OnCloseDelegate.Equals(value))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// The cast throws InvalidCastException if aContainer is not a connection point container.
        /// The lookup itself waits for the first add.
        /// </summary>
        public IExamDocumentEvents_EventProvider(object aContainer)
        {
            m_ConnectionPointContainer = (IConnectionPointContainer)aContainer;
        }

        public void Dispose()
        {
            // Runs the Finalize method found by reflection right away. SuppressFinalize then stops
            // the collector from calling it again.
            GetType().GetMethod("Finalize", BindingFlags.NonPublic | BindingFlags.Instance).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
    
    
    /// <summary>
    /// Sink object that the server calls for IExamDocumentEvents. The provider sets exactly one of
    /// its three delegates, and calls for the other two events end here unhandled.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class IExamDocumentEvents_SinkHelper : IExamDocumentEvents
    {
        // Fields
        [NonSerialized]
        public IExamDocumentEvents_OnNewExamEventHandler m_OnNewExamDelegate;
        [NonSerialized]
        public IExamDocumentEvents_OnOpenPatientEventHandler m_OnOpenPatientDelegate;
        [NonSerialized]
        public IExamDocumentEvents_OnCloseEventHandler m_OnCloseDelegate;
        /// <summary>
        /// Cookie from Advise that the provider passes to Unadvise when this helper's handler is
        /// removed.
        /// </summary>
        [NonSerialized]
        public int m_dwCookie;

        // Methods
        public void OnNewExam(object Study)
        {
            // Passes the server's Study object straight to the handler when this helper was made
            // for OnNewExam.
            if (m_OnNewExamDelegate != null)
            {
                m_OnNewExamDelegate(Study);
            }
        }

        public void OnOpenPatient(object Patient)
        {
            if (m_OnOpenPatientDelegate != null)
            {
                m_OnOpenPatientDelegate(Patient);
            }
        }

        /// <summary>
        /// Takes no arguments. It does nothing unless this helper was made for OnClose.
        /// </summary>
        public void OnClose()
        {
            if (m_OnCloseDelegate != null)
            {
                m_OnCloseDelegate();
            }
        }

        /// <summary>
        /// Starts with no cookie and no delegates. The provider sets one delegate and the cookie
        /// after advising.
        /// </summary>
        internal IExamDocumentEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnNewExamDelegate = null;
            m_OnOpenPatientDelegate = null;
            m_OnCloseDelegate = null;
        }
    }
    
    
    /// <summary>
    /// Dispatch-only interface. Every call goes through IDispatch::Invoke with the DispId shown, so
    /// the DispIds must match the server, while the method order does not matter.
    /// </summary>
    [ComImport, Guid("E7D0A247-0C4C-11D6-8294-00B0D0403E92"), TypeLibType(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface ICDRApplication
    {
        [DispId(6), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Quit();
        [DispId(7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetUserCtrl();
        [DispId(8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object CreateExamDocument();
        [DispId(9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object CreateZoomDocument();
        [DispId(10), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object CreateDataQuery();
    }
    
    
    [ComImport, Guid("E7D0A247-0C4C-11D6-8294-00B0D0403E92"), CoClass(typeof(ApplicationClass))]
    public interface Application : ICDRApplication, ICDRApplicationEvents_Event
    {
    }
    
    
    /// <summary>
    /// ComVisible(false) keeps the handler delegates out of anything exported to COM. They serve
    /// only .NET subscribers.
    /// </summary>
    [ComVisible(false)]
    public delegate void ICDRApplicationEvents_OnAcquireImageEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object image);
    
    
    [ComVisible(false)]
    public delegate void ICDRApplicationEvents_OnQuitEventHandler();
    
    
    /// <summary>
    /// Dispatch-only interface for the exam document. ExamDocumentClass repeats these members with
    /// the same DispIds so that calls on the class reach the same server methods.
    /// </summary>
    [ComImport, Guid("9E9DA866-0F4A-11D6-8296-00B0D0403E92"), TypeLibType(TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IExamDocument
    {
        [DispId(100), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadPatient([MarshalAs(UnmanagedType.BStr)] string LastName, [MarshalAs(UnmanagedType.BStr)] string FirstName, [MarshalAs(UnmanagedType.BStr)] string IDNumber);
        /// <summary>
        /// A date-only value passed to ExamDate still goes as a full DATE with a midnight time.
        /// </summary>
        [DispId(0x65), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadExam([MarshalAs(UnmanagedType.BStr)] string LastName, [MarshalAs(UnmanagedType.BStr)] string FirstName, [MarshalAs(UnmanagedType.BStr)] string IDNumber, DateTime ExamDate);
        [DispId(0x66), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool LoadCDRData([MarshalAs(UnmanagedType.IDispatch)] object CDRDataObject);
        [DispId(0x67), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ImportStudy([MarshalAs(UnmanagedType.BStr)] string DicomDirPath, [MarshalAs(UnmanagedType.BStr)] string StudyUID, bool bShow);
        [DispId(0x68), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool NewExam(bool bAllowNewPatient);
        /// <summary>
        /// CompressionType defaults to 0 here as well, so callers using the interface and callers
        /// using the class get the same default.
        /// </summary>
        [DispId(0x69), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ExportImage([MarshalAs(UnmanagedType.IDispatch)] object image, [MarshalAs(UnmanagedType.BStr)] string ImageFilePath, [In] int CompressionType = 0);
        [DispId(0x6a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ExportStudy([MarshalAs(UnmanagedType.BStr)] string DirPath, [MarshalAs(UnmanagedType.BStr)] string FileBase, [In] int CompressionType = 0);
        /// <summary>
        /// Optional object parameter: an omitted image travels as a missing VARIANT.
        /// </summary>
        [DispId(0x6b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        bool ImportImage([MarshalAs(UnmanagedType.BStr)] string ImageFilePath, [Optional, MarshalAs(UnmanagedType.Struct), In] object image);
    }
    
    
    [ComImport, Guid("9E9DA866-0F4A-11D6-8296-00B0D0403E92"), CoClass(typeof(ExamDocumentClass))]
    public interface ExamDocument : IExamDocument, IExamDocumentEvents_Event
    {
    }
    
    
    /// <summary>
    /// Handler type stored by sink helpers for OnClose. It carries no data.
    /// </summary>
    [ComVisible(false)]
    public delegate void IExamDocumentEvents_OnCloseEventHandler();
    
    
    /// <summary>
    /// Receives the Study object that the server passes with OnNewExam, typed only as an IDispatch
    /// object.
    /// </summary>
    [ComVisible(false)]
    public delegate void IExamDocumentEvents_OnNewExamEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Study);

    /// <summary>
    /// Outgoing interface that the server calls on each advised sink. Its Guid is the one
    /// ICDRApplicationEvents_EventProvider.Init asks for.
    /// </summary>
    [ComImport, Guid("0371F1C0-51B7-46FD-90FC-65452851C065"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface ICDRApplicationEvents
    {
        /// <summary>
        /// DispIds 1 and 2 must match the numbers the server uses when it fires these events, or
        /// the sink's methods are never reached.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnAcquireImage([MarshalAs(UnmanagedType.IDispatch), In] object image);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnQuit();
    }
    
    [ComEventInterface(typeof(ICDRApplicationEvents), typeof(ICDRApplicationEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface ICDRApplicationEvents_Event
    {
        event ICDRApplicationEvents_OnAcquireImageEventHandler OnAcquireImage;
        event ICDRApplicationEvents_OnQuitEventHandler OnQuit;
    }
    
    /// <summary>
    /// Outgoing interface for exam documents. Its Guid is the IID that
    /// IExamDocumentEvents_EventProvider.Init looks up.
    /// </summary>
    [ComImport, Guid("E3991216-38E8-431D-ADB2-D022A89E2022"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IExamDocumentEvents
    {
        /// <summary>
        /// DispIds 1 to 3 route the server's calls to the matching sink-helper methods.
        /// </summary>
        [DispId(1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnNewExam([MarshalAs(UnmanagedType.IDispatch), In] object Study);
        [DispId(2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnOpenPatient([MarshalAs(UnmanagedType.IDispatch), In] object Patient);
        [DispId(3), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnClose();
    }
    
    [ComEventInterface(typeof(IExamDocumentEvents), typeof(IExamDocumentEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface IExamDocumentEvents_Event
    {
        event IExamDocumentEvents_OnNewExamEventHandler OnNewExam;
        event IExamDocumentEvents_OnOpenPatientEventHandler OnOpenPatient;
        event IExamDocumentEvents_OnCloseEventHandler OnClose;
    }
}
