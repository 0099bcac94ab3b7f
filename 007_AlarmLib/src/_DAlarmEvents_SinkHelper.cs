/*
 * Receives the control's event calls as an implementation of _DAlarmEvents and forwards each one
 * to the delegate stored for it.
 */
using System.Runtime.InteropServices;

namespace AlarmLib
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DAlarmEvents_SinkHelper : _DAlarmEvents
    {
        public _DAlarmEvents_AlarmEventHandler m_AlarmDelegate;
        public _DAlarmEvents_NewDateEventHandler m_NewDateDelegate;
        /// <summary>
        /// The constructor sets this to 0, and nothing in this class reads or changes it
        /// afterwards.
        /// </summary>
        public int m_dwCookie;

        public void Alarm(ref int AlarmIndex, ref string TimeNow)
        {
            // With no delegate stored, the call returns and the event is dropped. The ref
            // arguments let a handler's changes reach the caller.
            if (m_AlarmDelegate != null)
            {
                m_AlarmDelegate(ref AlarmIndex, ref TimeNow);
                return;
            }
        }
        public void NewDate(ref string DateNow)
        {
            if (m_NewDateDelegate != null)
            {
                m_NewDateDelegate(ref DateNow);
                return;
            }
        }
        internal _DAlarmEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_AlarmDelegate = null;
            m_NewDateDelegate = null;
        }
    }
}
