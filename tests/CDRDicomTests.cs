/*
 * Checks that the runtime-built event providers for the CDRDicom COM event interfaces advise and
 * unadvise sinks on a fake connection point, and that calls made on those sinks reach the right
 * .NET handlers. Container stands in for the COM server. FindConnectionPoint records the requested
 * interface id, Advise stores each sink under a new cookie and Unadvise removes it. Provider reads
 * the event interface's ComEventInterfaceAttribute and constructs its provider type around the
 * container. Each test then subscribes handlers, inspects the stored sinks and calls them
 * directly, as the server would.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using CDRDicom;
using Xunit;

public class CDRDicomTests
{
    // The server's connection point: keeps each advised sink under its cookie.
    class Container : IConnectionPointContainer, IConnectionPoint
    {
        public Guid Iid;
        public readonly Dictionary<int, object> Sinks = new Dictionary<int, object>();
        /// <summary>
        /// Holds the last cookie handed out. Advise pre-increments it, so cookies start at 1 and
        /// never repeat within one container, which is what lets the tests assert exact keys such
        /// as 1, 2, 3.
        /// </summary>
        int last;
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Iid = riid; ppCP = this; }
        public void Advise(object pUnkSink, out int pdwCookie) => Sinks.Add(pdwCookie = ++last, pUnkSink);
        public void Unadvise(int dwCookie) => Sinks.Remove(dwCookie);
        /// <summary>
        /// These members throw NotSupportedException, so any test path that reaches them fails.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }

    // The provider the runtime makes for a coclass's events, found as it finds it.
    static T Provider<T>(Container c) => (T)Activator.CreateInstance(
        ((ComEventInterfaceAttribute)typeof(T).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0]).EventProvider, c);

    [Fact]
    public void ApplicationEventsReachOnlyTheirHandlers()
    {
        var c = new Container();
        // Each handler added advises its own sink, so the two subscriptions below leave two
        // entries in the container.
        var app = Provider<ICDRApplicationEvents_Event>(c);
        var images = new List<object>(); int quits = 0;
        app.OnAcquireImage += images.Add;
        app.OnQuit += () => quits++;
        // The first subscription looks up the connection point with the GUID of the source
        // interface ICDRApplicationEvents.
        Assert.Equal(typeof(ICDRApplicationEvents).GUID, c.Iid);
        Assert.Equal(2, c.Sinks.Count);
        var image = new object();
        // Every stored sink receives the call, as in a server broadcast. Only the sink wrapping
        // the OnAcquireImage handler forwards it, so images receives the object once and quits
        // stays 0.
        foreach (ICDRApplicationEvents sink in c.Sinks.Values) sink.OnAcquireImage(image);
        Assert.Equal(new[] { image }, images);
        Assert.Equal(0, quits);
        foreach (ICDRApplicationEvents sink in c.Sinks.Values) sink.OnQuit();
        Assert.Equal(1, quits);
    }

    [Fact]
    public void ExamEventsAdviseAndUnadvisePerHandler()
    {
        var c = new Container();
        var exam = Provider<IExamDocumentEvents_Event>(c);
        var seen = new List<object>();
        // first adds the patient object itself and second adds the marker "second", so the final
        // list shows which handlers ran.
        IExamDocumentEvents_OnOpenPatientEventHandler first = seen.Add, second = p => seen.Add("second");
        // Removing a handler that was never added must not look up the connection point, so Iid is
        // still empty afterwards.
        exam.OnOpenPatient -= first;
        Assert.Equal(Guid.Empty, c.Iid);
        exam.OnOpenPatient += first;
        exam.OnOpenPatient += second;
        exam.OnClose += () => seen.Add("closed");
        Assert.Equal(typeof(IExamDocumentEvents).GUID, c.Iid);
        // Cookies 1 and 2 belong to the two OnOpenPatient handlers and cookie 3 to OnClose, in
        // subscription order.
        Assert.Equal(new[] { 1, 2, 3 }, c.Sinks.Keys);
        // Removing second unadvises only its own cookie, 2, and leaves first and the OnClose sink
        // in place.
        exam.OnOpenPatient -= second;
        Assert.Equal(new[] { 1, 3 }, c.Sinks.Keys);
        var patient = new object();
        // The OnClose sink also receives OnOpenPatient but does not pass it on, so seen ends up
        // holding only the patient added by first.
        foreach (IExamDocumentEvents sink in c.Sinks.Values) sink.OnOpenPatient(patient);
        Assert.Equal(new[] { patient }, seen);
    }

    [Fact]
    public void DisposeUnadvisesEverySink()
    {
        var c = new Container();
        var app = Provider<ICDRApplicationEvents_Event>(c);
        // Handlers on two different events advise two sinks, and disposing the provider must
        // remove both cookies from the container.
        app.OnAcquireImage += image => { };
        app.OnQuit += () => { };
        ((IDisposable)app).Dispose();
        Assert.Empty(c.Sinks);
    }
}
