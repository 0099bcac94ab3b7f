/*
 * Forwards the alarm component's event callbacks to the owning AxAlarm: each callback wraps its
 * ref arguments in an event object, raises it on the parent, then copies the fields back.
 */
using System.Runtime.InteropServices;
using System.Windows.Forms;
namespace AxAlarmLib
{
    /// <summary>
    /// This class contains the AxAlarmEventMulticaster sink class.
    /// AxAlarmEventMulticaster implements [_DAlarmEvents] and broadcasts those
    /// events to our eventhandlers. 
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public class AxAlarmEventMulticaster : AlarmLib._DAlarmEvents
    {
        /// <summary>
        /// Set once by the constructor; every callback raises on it, so it must not be null.
        /// </summary>
        AxAlarm parent;
		
        public AxAlarmEventMulticaster(AxAlarm parent)
        {
            this.parent = parent;
        }
        public virtual void Alarm(ref int alarmIndex, ref string timeNow)
        {
            _DAlarmEvents_AlarmEvent e = new _DAlarmEvents_AlarmEvent(alarmIndex, timeNow);
            parent.RaiseOnAlarm(parent, e);
            // Must follow the raise, so values changed by handlers are the ones returned to the
            // component.
            alarmIndex = e.alarmIndex;
            timeNow = e.timeNow;
        }
		
        public virtual void NewDate(ref string dateNow)
        {
            _DAlarmEvents_NewDateEvent e = new _DAlarmEvents_NewDateEvent(dateNow);
            parent.RaiseOnNewDate(parent, e);
            dateNow = e.dateNow;
        }
		
    }
}
