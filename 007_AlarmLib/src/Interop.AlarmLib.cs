/*
 * Bridges a COM component's alarm and date-change callbacks to .NET event subscriptions by way of
 * its connection point. Each added handler gets its own sink helper, which is advised on the
 * connection point and kept with its cookie in one shared list. Removing a handler finds its
 * helper, unadvises it, and drops the connection point once the last helper goes. Because the
 * connection point is looked up lazily, the first add for either event connects, and an add after
 * the last removal connects again. Both events' accessors lock the provider, so they are
 * serialized against each other.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace AlarmLib
{
    internal sealed class _DAlarmEvents_EventProvider : _DAlarmEvents_Event, IDisposable
    {
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds sink helpers for both events in one list. It is null before the first add and
        /// again after the last handler is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// A null value means not connected, and the add accessors use this to decide when to call
        /// Init.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        void Init()
        {
            System.Guid IID__DAlarmEvents = new System.Guid("7A5C88A2-AB5A-101D-85F5-6EBA1EE93AF4");
            // Asks the container given to the constructor for the connection point of the event
            // interface identified by this IID.
            m_ConnectionPointContainer.FindConnectionPoint(ref IID__DAlarmEvents, out m_ConnectionPoint);
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        public event _DAlarmEvents_AlarmEventHandler Alarm
        {
            add
            {
                lock (this) {
                    if (m_ConnectionPoint == null)
                        Init();
                    _DAlarmEvents_SinkHelper helper = new _DAlarmEvents_SinkHelper();
                    int cookie;
                    // The cookie returned by Advise is kept so that remove can unadvise exactly
                    // this subscription. The helper joins the list only after Advise returns.
                    m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    // Remove tells the helpers of this event apart by this delegate field.
                    helper.m_AlarmDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int index=0;
                        // The count is read before RemoveAt, so the test count <= 1 below means
                        // this helper was the only one left, for either event.
                        int count = m_aEventSinkHelpers.Count;
                        if (count > index)
                        {
                            do
                            {
                                _DAlarmEvents_SinkHelper helper = (_DAlarmEvents_SinkHelper)m_aEventSinkHelpers[index];
                                // Only the first match is removed. A handler added twice has two
                                // helpers, so each remove detaches one of them.
                                if ((helper.m_AlarmDelegate != null) && (helper.m_AlarmDelegate.Equals(value)))
                                {
                                    m_aEventSinkHelpers.RemoveAt(index);
                                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count <= 1)
                                    {
                                        // Both fields are cleared so the next add runs Init and
                                        // connects again.
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                        m_ConnectionPoint = null;
                                        m_aEventSinkHelpers = null;
                                    }
                                    break;
                                }
                                index++;
                            }
                            while (count > index);
                        }
                    }
                }
            }
        }

        public event _DAlarmEvents_NewDateEventHandler NewDate
        {
            add
            {
                lock (this) {
                    if (m_ConnectionPoint == null)
                        Init();
                    _DAlarmEvents_SinkHelper helper = new _DAlarmEvents_SinkHelper();
                    int cookie;
                    m_ConnectionPoint.Advise(helper, out cookie);
                    helper.m_dwCookie = cookie;
                    // Remove tells the helpers of this event apart by this delegate field.
                    helper.m_NewDateDelegate = value;
                    m_aEventSinkHelpers.Add(helper);
                }
            }
            remove
            {
                lock (this)
                {
                    if (m_aEventSinkHelpers != null)
                    {
                        int index=0;
                        int count = m_aEventSinkHelpers.Count;
                        if (count > index)
                        {
                            do
                            {
                                _DAlarmEvents_SinkHelper helper = (_DAlarmEvents_SinkHelper)m_aEventSinkHelpers[index];
                                // As with Alarm, only the first helper whose delegate equals the
                                // handler is detached.
                                if ((helper.m_NewDateDelegate != null) && (helper.m_NewDateDelegate.Equals(value)))
                                {
                                    m_aEventSinkHelpers.RemoveAt(index);
                                    m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                    if (count <= 1)
                                    {
                                        System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                                        m_ConnectionPoint = null;
                                        m_aEventSinkHelpers = null;
                                    }
                                    break;
                                }
                                index++;
                            }
                            while (count > index);
                        }
                    }
                }
            }
        }
        
        public _DAlarmEvents_EventProvider(object container)
        {
            // The cast throws if the object does not implement IConnectionPointContainer. No
            // connection is made until the first add.
            m_ConnectionPointContainer = (IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            // Unadvises the helpers still subscribed and releases the connection point.
            lock (this)
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (_DAlarmEvents_SinkHelper helper in m_aEventSinkHelpers)
                        m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                    m_ConnectionPoint = null;
                    m_aEventSinkHelpers = null;
                }
            }
            GC.SuppressFinalize(this);
        }
    }
}
