/*
 * Tests for the Alarm control's .NET wrappers. The AxAlarm event multicaster, called directly as
 * the control would call it, must raise the wrapper's events with the wrapper as sender, and any
 * values a handler puts on the event args must flow back into the ref arguments. Members called
 * with no created control must throw and name themselves. The runtime's event provider for
 * _DAlarmEvents_Event is driven against a fake connection point, to show that it advises one sink
 * per added handler and unadvises only the removed handler's cookie.
 */
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using AlarmLib;
using AxAlarmLib;
using Xunit;

public class AlarmTests
{
    // The control's connection point: keeps each advised sink under its cookie.
    class Container : IConnectionPointContainer, IConnectionPoint
    {
        public Guid Iid;
        public readonly Dictionary<int, _DAlarmEvents> Sinks = new Dictionary<int, _DAlarmEvents>();
        int last;
        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP) { Iid = riid; ppCP = this; }
        /// <summary>
        /// Cookies count up from 1 and are never reused, so Add never meets a duplicate key. The
        /// cast throws if the provider advises a sink that isn't a _DAlarmEvents.
        /// </summary>
        public void Advise(object pUnkSink, out int pdwCookie) => Sinks.Add(pdwCookie = ++last, (_DAlarmEvents)pUnkSink);
        public void Unadvise(int dwCookie) => Sinks.Remove(dwCookie);
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotSupportedException();
        public void GetConnectionInterface(out Guid pIID) => throw new NotSupportedException();
        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotSupportedException();
        public void EnumConnections(out IEnumConnections ppEnum) => throw new NotSupportedException();
    }

    // The provider the runtime makes for an AlarmClass's events, found as it finds it.
    static _DAlarmEvents_Event Provider(Container c) => (_DAlarmEvents_Event)Activator.CreateInstance(
        ((ComEventInterfaceAttribute)typeof(_DAlarmEvents_Event).GetCustomAttributes(typeof(ComEventInterfaceAttribute), false)[0]).EventProvider, c);

    [Fact]
    public void AxAlarmRaisesEventsAndHandsChangesBack()
    {
        using (var ax = new AxAlarm())
        {
            object sender = null; string seen = null;
            // The handler overwrites the index and time on the event args. The asserts below
            // expect 7 and "08:00" to reach the caller's ref variables.
            ax.Alarm += (s, e) => { sender = s; seen = e.alarmIndex + " " + e.timeNow; e.alarmIndex = 7; e.timeNow = "08:00"; };
            ax.NewDate += (s, e) => e.dateNow = e.dateNow + "!";
            var sink = new AxAlarmEventMulticaster(ax);
            int index = 2; string time = "07:30", date = "18.12.2026";
            sink.Alarm(ref index, ref time);
            sink.NewDate(ref date);
            Assert.Same(ax, sender);
            Assert.Equal("2 07:30", seen);
            Assert.Equal(7, index);
            Assert.Equal("08:00", time);
            Assert.Equal("18.12.2026!", date);
        }
    }

    [Fact]
    public void AxAlarmWithoutControlNamesTheMember()
    {
        using (var ax = new AxAlarm())
        {
            // No ActiveX control has been created behind the wrapper, so the call throws, and the
            // exception text carries the member's name.
            var ex = Assert.Throws<AxHost.InvalidActiveXStateException>(() => ax.set_AlarmTime(0, "07:30"));
            Assert.Contains("set_AlarmTime", ex.ToString());
            Assert.Contains("DateFormat", Assert.Throws<AxHost.InvalidActiveXStateException>(() => ax.DateFormat).ToString());
            // Enabled is expected to keep working without the ActiveX control.
            ax.Enabled = false;
            Assert.False(ax.Enabled);
        }
    }

    [Fact]
    public void ProviderAdvisesOneSinkPerHandler()
    {
        var c = new Container();
        var events = Provider(c);
        int alarms = 0, dates = 0;
        // Each handler added makes the provider advise a sink of its own. Two handlers give
        // cookies 1 and 2, and the asserts check both that count and the interface GUID asked for.
        events.Alarm += (ref int i, ref string t) => { alarms++; t = "snoozed " + i; };
        events.NewDate += (ref string d) => dates++;
        Assert.Equal(typeof(_DAlarmEvents).GUID, c.Iid);
        Assert.Equal(2, c.Sinks.Count);
        var times = new List<string>();
        foreach (var sink in c.Sinks.Values)
        {
            int index = 3; string time = "07:30", date = "18.12.2026";
            sink.Alarm(ref index, ref time);
            sink.NewDate(ref date);
            times.Add(time);
        }
        // Every sink receives both calls, but only the sink built for each handler runs it, so
        // each count ends at 1.
        Assert.Equal(1, alarms);
        Assert.Equal(1, dates);
        // Sinks come back in advise order. Cookie 1's Alarm handler rewrites the time to "snoozed
        // 3", while cookie 2's sink, built for NewDate, leaves "07:30".
        Assert.Equal(new[] { "snoozed 3", "07:30" }, times);
    }

    [Fact]
    public void RemovingAHandlerUnadvisesOnlyItsSink()
    {
        var c = new Container();
        var events = Provider(c);
        AlarmLib._DAlarmEvents_AlarmEventHandler first = (ref int i, ref string t) => { }, second = (ref int i, ref string t) => { };
        events.Alarm += first;
        events.Alarm += second;
        // Removing a handler that was never added finds no sink, so no cookie is unadvised.
        events.NewDate -= (ref string d) => { };
        Assert.Equal(new[] { 1, 2 }, c.Sinks.Keys);
        events.Alarm -= first;
        Assert.Equal(new[] { 2 }, c.Sinks.Keys);
    }
}
