using System.Runtime.InteropServices;

namespace AlarmLib
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DAlarmEvents_SinkHelper : _DAlarmEvents
    {
        public _DAlarmEvents_AlarmEventHandler m_AlarmDelegate;
        public _DAlarmEvents_NewDateEventHandler m_NewDateDelegate;
        public int m_dwCookie;

        public void Alarm(ref int a, ref string b)
        {
            if (m_AlarmDelegate != null)
            {
                m_AlarmDelegate(ref a, ref b);
                return;
            }
        }
        public void NewDate(ref string a)
        {
            if (m_NewDateDelegate != null)
            {
                m_NewDateDelegate(ref a);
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
