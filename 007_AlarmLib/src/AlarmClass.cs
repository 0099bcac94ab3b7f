/*
 * Gives .NET code a typed way to create a COM alarm control, use its properties and methods, and
 * subscribe to its events. AlarmClass has no method bodies. Each extern InternalCall member is
 * sent by the runtime to the COM object, using the dispatch ID it shares with _DAlarm. The Alarm
 * interface is marked with CoClass, so callers can write new Alarm() and get an AlarmClass back.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace AlarmLib
{
    [Guid("7A5C88A0-AB5A-101D-85F5-6EBA1EE93AF4")]
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [ComSourceInterfaces("AlarmLib._DAlarmEvents\0\0")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate | TypeLibTypeFlags.FLicensed | TypeLibTypeFlags.FControl)]
    public class AlarmClass : _DAlarm, Alarm, _DAlarmEvents_Event
    {
        [DispId(1)]
        public virtual extern string DateFormat { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }

        [DispId(-514)]
        public virtual extern bool Enabled { [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }

        [DispId(2)]
        public virtual extern string Version { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] get; [param: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)] set; }

        /// <summary>
        /// get_AlarmTime and set_AlarmTime share dispatch ID 4. Through IDispatch they act as the
        /// read and write halves of one AlarmTime property indexed by the int argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_AlarmTime(int index);

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        public virtual extern void set_AlarmTime(int index, [MarshalAs(UnmanagedType.BStr)] string alarmTime);

        public virtual extern event _DAlarmEvents_AlarmEventHandler Alarm;

        public virtual extern event _DAlarmEvents_NewDateEventHandler NewDate;

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void Clear();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
    }

    /// <summary>
    /// This interface shares its GUID with _DAlarm, so to COM it is the same dispatch interface,
    /// with the event members added on the .NET side.
    /// </summary>
    [Guid("7A5C88A1-AB5A-101D-85F5-6EBA1EE93AF4")]
    [CoClass(typeof(AlarmClass))]
    [ComImport]
    public interface Alarm : _DAlarm, _DAlarmEvents_Event
    {
    }
}
