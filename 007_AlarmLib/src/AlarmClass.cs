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
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        public virtual extern void Clear();

        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        public virtual extern void AboutBox();
    }
}
