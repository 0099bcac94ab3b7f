// What a form's code does with the Alarm control: place it, handle Alarm, set an alarm time.
using System;
using System.Windows.Forms;
using AxAlarmLib;

static class Program
{
    [STAThread]
    static void Main()
    {
        using (var form = new Form())
        {
            var alarm = new AxAlarm();
            ((System.ComponentModel.ISupportInitialize)alarm).BeginInit();
            form.Controls.Add(alarm);
            ((System.ComponentModel.ISupportInitialize)alarm).EndInit();
            alarm.Alarm += (s, e) => Console.WriteLine("Alarm " + e.alarmIndex + " at " + e.timeNow);
            Console.WriteLine("Subscribed to Alarm; setting alarm 0 to 07:30");
            try
            {
                alarm.set_AlarmTime(0, "07:30");
                Console.WriteLine("Alarm 0 set to " + alarm.get_AlarmTime(0));
            }
            catch (AxHost.InvalidActiveXStateException ex)
            {
                Console.WriteLine("No Alarm control here (no ActiveX container under Mono): " + ex);
            }
            // The call the control makes on its event sink when an alarm time is reached.
            Console.WriteLine("Feeding the control's Alarm callback through the event sink:");
            int index = 0; string now = "07:30";
            new AxAlarmEventMulticaster(alarm).Alarm(ref index, ref now);
        }
    }
}
